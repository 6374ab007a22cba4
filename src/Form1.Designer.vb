Partial Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.PictureBoxTileMixerLogo = New System.Windows.Forms.PictureBox
        Me.TextBoxConsole = New System.Windows.Forms.TextBox
        Me.PictureBoxTorreLorLogo = New System.Windows.Forms.PictureBox
        Me.GroupBoxROMFiles = New System.Windows.Forms.GroupBox
        Me.PictureBoxROMFilesPlus = New System.Windows.Forms.PictureBox
        Me.PictureBoxROMFilesMinus = New System.Windows.Forms.PictureBox
        Me.DataGridViewROMsList = New System.Windows.Forms.DataGridView
        Me.File = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SizeBytes = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Path = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LabelROMFiles = New System.Windows.Forms.Label
        Me.CheckBoxROMsListGrid = New System.Windows.Forms.CheckBox
        Me.ButtonROMsListMoveRowsDown = New System.Windows.Forms.Button
        Me.ButtonROMsListMoveRowsUp = New System.Windows.Forms.Button
        Me.ButtonROMsListSwitchRows = New System.Windows.Forms.Button
        Me.ButtonROMsListDeleteRow = New System.Windows.Forms.Button
        Me.ButtonROMsListFontColor = New System.Windows.Forms.Button
        Me.ButtonROMsListBackColor = New System.Windows.Forms.Button
        Me.ButtonROMsListCMD = New System.Windows.Forms.Button
        Me.ButtonROMsListExplorer = New System.Windows.Forms.Button
        Me.ButtonROMsListRedo = New System.Windows.Forms.Button
        Me.ButtonROMsListUndo = New System.Windows.Forms.Button
        Me.ButtonClearROMsList = New System.Windows.Forms.Button
        Me.ButtonSelectROMFiles = New System.Windows.Forms.Button
        Me.CheckBoxProtectROMsList = New System.Windows.Forms.CheckBox
        Me.GroupBoxUnifiedROM = New System.Windows.Forms.GroupBox
        Me.PictureBoxUnifiedROMPlus = New System.Windows.Forms.PictureBox
        Me.PictureBoxUnifiedROMMinus = New System.Windows.Forms.PictureBox
        Me.LabelUnifiedROMPath = New System.Windows.Forms.Label
        Me.LabelUnifiedROMSizeBytes = New System.Windows.Forms.Label
        Me.LabelUnifiedROMFilename = New System.Windows.Forms.Label
        Me.LabelUnifiedROM = New System.Windows.Forms.Label
        Me.ButtonUnifiedROMFontColor = New System.Windows.Forms.Button
        Me.ButtonUnifiedROMBackColor = New System.Windows.Forms.Button
        Me.ButtonUnifiedROMCMD = New System.Windows.Forms.Button
        Me.ButtonUnifiedROMExplorer = New System.Windows.Forms.Button
        Me.ButtonUnifiedROMRedo = New System.Windows.Forms.Button
        Me.ButtonUnifiedROMUndo = New System.Windows.Forms.Button
        Me.ButtonUnifiedROMClear = New System.Windows.Forms.Button
        Me.ButtonUnifiedROMSelect = New System.Windows.Forms.Button
        Me.CheckBoxUnifiedROMLock = New System.Windows.Forms.CheckBox
        Me.GroupBoxZIPFile = New System.Windows.Forms.GroupBox
        Me.PictureBoxZIPFilePlus = New System.Windows.Forms.PictureBox
        Me.PictureBoxZIPFileMinus = New System.Windows.Forms.PictureBox
        Me.LabelZIPFilePath = New System.Windows.Forms.Label
        Me.LabelZIPFileSizeBytes = New System.Windows.Forms.Label
        Me.LabelZIPFileFilename = New System.Windows.Forms.Label
        Me.LabelZIPFile = New System.Windows.Forms.Label
        Me.ButtonZIPFileFontColor = New System.Windows.Forms.Button
        Me.ButtonZIPFileBackColor = New System.Windows.Forms.Button
        Me.ButtonZIPFileCMD = New System.Windows.Forms.Button
        Me.ButtonZIPFileExplorer = New System.Windows.Forms.Button
        Me.ButtonZIPFileRedo = New System.Windows.Forms.Button
        Me.ButtonZIPFileUndo = New System.Windows.Forms.Button
        Me.ButtonZIPFileClear = New System.Windows.Forms.Button
        Me.ButtonZIPFileSelect = New System.Windows.Forms.Button
        Me.CheckBoxZIPFileLock = New System.Windows.Forms.CheckBox
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.GroupBoxLanguage = New System.Windows.Forms.GroupBox
        Me.ButtonRemoveCustomLanguage = New System.Windows.Forms.Button
        Me.ButtonAddCustomLanguage = New System.Windows.Forms.Button
        Me.RadioButtonCustomLanguage = New System.Windows.Forms.RadioButton
        Me.RadioButtonGreek = New System.Windows.Forms.RadioButton
        Me.RadioButtonEnglish = New System.Windows.Forms.RadioButton
        Me.ButtonJoinROMFiles = New System.Windows.Forms.Button
        Me.ButtonSeparateROMFiles = New System.Windows.Forms.Button
        Me.ButtonAddROMInZIPFile = New System.Windows.Forms.Button
        Me.ButtonOpenSettings = New System.Windows.Forms.Button
        Me.ButtonSaveSettings = New System.Windows.Forms.Button
        Me.ButtonLoadSettings = New System.Windows.Forms.Button
        Me.ButtonLoadDefaultSettings = New System.Windows.Forms.Button
        Me.ButtonAbout = New System.Windows.Forms.Button
        Me.ButtonHelp = New System.Windows.Forms.Button
        Me.ButtonMinimize = New System.Windows.Forms.Button
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.MenuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuClearFileSelections = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOpenFileSelections = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuSaveFileSelections = New System.Windows.Forms.ToolStripMenuItem
        Me.RecentFileSelections = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuRecentFileSelection1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuRecentFileSelection2 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuRecentFileSelection3 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuRecentFileSelection4 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuRecentFileSelection5 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuRecentFileSelection6 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuRecentFileSelection7 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuRecentFileSelection8 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuRecentFileSelection9 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuRecentFileSelection10 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuRecentFileSelection11 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuRecentFileSelection12 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuRecentFileSelection13 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuRecentFileSelection14 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuRecentFileSelection15 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuRecentFileSelection16 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuRecentFileSelection17 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuRecentFileSelection18 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuRecentFileSelection19 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuRecentFileSelection20 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuClearAllRecentFileSelections = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuAction = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuJoinROMFiles = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuSeparateROMFiles = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuAddROMFilesInZIPFile = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuExecuteExternalCommand = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuAction12 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuAction23 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuAction123 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuLanguage = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuGreek = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuEnglish = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuCustomLanguage = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuAddCustomLanguage = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuRemoveCustomLanguage = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuAlwaysOnTop = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuShowTooltips = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuShowButtonInformation = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuIncludeColorsInTMFSFiles = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuAskBeforeOverwritingROMFiles = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuAskBeforeOverwritingUnifiedROMFile = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuAskBeforeOverwritingZIPFile = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuAskBeforeOverwritingFileSelectionsFiles = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuLoadSettingsAtStartup = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuLoadMostRecentFileSelectionsFileAtStartup = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuShowTipsAndTricksAtStartup = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuJoinButtons12 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuJoinButtons23 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuJoinButtons123 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuOpenSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuSaveSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuLoadSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuLoadDefaultSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuHelpMain = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuWhatsNew = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuTipsAndTricks = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ButtonRunExternalCommand = New System.Windows.Forms.Button
        Me.GroupBoxExternalCommand = New System.Windows.Forms.GroupBox
        Me.PictureBoxExternalCommandPlus = New System.Windows.Forms.PictureBox
        Me.PictureBoxExternalCommandMinus = New System.Windows.Forms.PictureBox
        Me.TextBoxExternalCommand = New System.Windows.Forms.TextBox
        Me.LabelExternalCommand2 = New System.Windows.Forms.Label
        Me.LabelExternalCommand = New System.Windows.Forms.Label
        Me.ButtonExternalCommandFontColor = New System.Windows.Forms.Button
        Me.ButtonExternalCommandBackColor = New System.Windows.Forms.Button
        Me.ButtonExternalCommandCMD = New System.Windows.Forms.Button
        Me.ButtonExternalCommandExplorer = New System.Windows.Forms.Button
        Me.ButtonExternalCommandRedo = New System.Windows.Forms.Button
        Me.ButtonExternalCommandUndo = New System.Windows.Forms.Button
        Me.ButtonExternalCommandClear = New System.Windows.Forms.Button
        Me.ButtonExternalCommandSelectPath = New System.Windows.Forms.Button
        Me.CheckBoxExternalCommandLock = New System.Windows.Forms.CheckBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ControlInformation = New System.Windows.Forms.ToolStripStatusLabel
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ButtonTipsAndTricks = New System.Windows.Forms.Button
        Me.ButtonWhatsNew = New System.Windows.Forms.Button
        Me.GroupBoxSettings = New System.Windows.Forms.GroupBox
        Me.LabelJoinButtons123 = New System.Windows.Forms.Label
        Me.CheckBoxJoinButtons123 = New System.Windows.Forms.CheckBox
        Me.LabelJoinButtons23 = New System.Windows.Forms.Label
        Me.CheckBoxJoinButtons23 = New System.Windows.Forms.CheckBox
        Me.LabelJoinButtons12 = New System.Windows.Forms.Label
        Me.CheckBoxJoinButtons12 = New System.Windows.Forms.CheckBox
        Me.LabelAskBeforeOverwritingFileSelectionsFiles = New System.Windows.Forms.Label
        Me.CheckBoxAskBeforeOverwritingFileSelectionsFiles = New System.Windows.Forms.CheckBox
        Me.LabelAskBeforeOverwritingZIPFile = New System.Windows.Forms.Label
        Me.CheckBoxAskBeforeOverwritingZIPFile = New System.Windows.Forms.CheckBox
        Me.LabelAskBeforeOverwritingUnifiedROMFile = New System.Windows.Forms.Label
        Me.CheckBoxAskBeforeOverwritingUnifiedROMFile = New System.Windows.Forms.CheckBox
        Me.LabelAskBeforeOverwritingROMFiles = New System.Windows.Forms.Label
        Me.CheckBoxAskBeforeOverwritingROMFiles = New System.Windows.Forms.CheckBox
        Me.LabelShowTipsAndTricksAtStartup = New System.Windows.Forms.Label
        Me.CheckBoxShowTipsAndTricksAtStartup = New System.Windows.Forms.CheckBox
        Me.LabelLoadMostRecentFileSelectionsFileAtStartup = New System.Windows.Forms.Label
        Me.CheckBoxLoadMostRecentFileSelectionsFileAtStartup = New System.Windows.Forms.CheckBox
        Me.LabelLoadSettingsAtStartup = New System.Windows.Forms.Label
        Me.CheckBoxLoadSettingsAtStartup = New System.Windows.Forms.CheckBox
        Me.LabelIncludeColorsInTMFSFiles = New System.Windows.Forms.Label
        Me.CheckBoxIncludeColorsInTMFSFiles = New System.Windows.Forms.CheckBox
        Me.LabelShowButtonInformation = New System.Windows.Forms.Label
        Me.CheckBoxShowButtonInformation = New System.Windows.Forms.CheckBox
        Me.LabelShowTooltips = New System.Windows.Forms.Label
        Me.CheckBoxShowTooltips = New System.Windows.Forms.CheckBox
        Me.LabelAlwaysOnTop = New System.Windows.Forms.Label
        Me.CheckBoxAlwaysOnTop = New System.Windows.Forms.CheckBox
        Me.PictureBoxSettingsPlus = New System.Windows.Forms.PictureBox
        Me.PictureBoxSettingsMinus = New System.Windows.Forms.PictureBox
        Me.LabelSettings = New System.Windows.Forms.Label
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button23 = New System.Windows.Forms.Button
        Me.Button123 = New System.Windows.Forms.Button
        CType(Me.PictureBoxTileMixerLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxTorreLorLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxROMFiles.SuspendLayout()
        CType(Me.PictureBoxROMFilesPlus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxROMFilesMinus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewROMsList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxUnifiedROM.SuspendLayout()
        CType(Me.PictureBoxUnifiedROMPlus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxUnifiedROMMinus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxZIPFile.SuspendLayout()
        CType(Me.PictureBoxZIPFilePlus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxZIPFileMinus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxLanguage.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBoxExternalCommand.SuspendLayout()
        CType(Me.PictureBoxExternalCommandPlus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxExternalCommandMinus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBoxSettings.SuspendLayout()
        CType(Me.PictureBoxSettingsPlus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxSettingsMinus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBoxTileMixerLogo
        '
        Me.PictureBoxTileMixerLogo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxTileMixerLogo.Image = CType(resources.GetObject("PictureBoxTileMixerLogo.Image"), System.Drawing.Image)
        Me.PictureBoxTileMixerLogo.Location = New System.Drawing.Point(8, 22)
        Me.PictureBoxTileMixerLogo.Name = "PictureBoxTileMixerLogo"
        Me.PictureBoxTileMixerLogo.Size = New System.Drawing.Size(260, 94)
        Me.PictureBoxTileMixerLogo.TabIndex = 0
        Me.PictureBoxTileMixerLogo.TabStop = False
        '
        'TextBoxConsole
        '
        Me.TextBoxConsole.BackColor = System.Drawing.Color.Black
        Me.TextBoxConsole.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBoxConsole.Font = New System.Drawing.Font("Consolas", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxConsole.ForeColor = System.Drawing.Color.Lime
        Me.TextBoxConsole.Location = New System.Drawing.Point(274, 22)
        Me.TextBoxConsole.Multiline = True
        Me.TextBoxConsole.Name = "TextBoxConsole"
        Me.TextBoxConsole.ReadOnly = True
        Me.TextBoxConsole.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxConsole.Size = New System.Drawing.Size(533, 245)
        Me.TextBoxConsole.TabIndex = 1
        Me.TextBoxConsole.Tag = ""
        Me.TextBoxConsole.Text = "Tile mixer v.2.0"
        '
        'PictureBoxTorreLorLogo
        '
        Me.PictureBoxTorreLorLogo.Image = CType(resources.GetObject("PictureBoxTorreLorLogo.Image"), System.Drawing.Image)
        Me.PictureBoxTorreLorLogo.Location = New System.Drawing.Point(8, 122)
        Me.PictureBoxTorreLorLogo.Name = "PictureBoxTorreLorLogo"
        Me.PictureBoxTorreLorLogo.Size = New System.Drawing.Size(260, 94)
        Me.PictureBoxTorreLorLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxTorreLorLogo.TabIndex = 2
        Me.PictureBoxTorreLorLogo.TabStop = False
        '
        'GroupBoxROMFiles
        '
        Me.GroupBoxROMFiles.Controls.Add(Me.PictureBoxROMFilesPlus)
        Me.GroupBoxROMFiles.Controls.Add(Me.PictureBoxROMFilesMinus)
        Me.GroupBoxROMFiles.Controls.Add(Me.DataGridViewROMsList)
        Me.GroupBoxROMFiles.Controls.Add(Me.LabelROMFiles)
        Me.GroupBoxROMFiles.Controls.Add(Me.CheckBoxROMsListGrid)
        Me.GroupBoxROMFiles.Controls.Add(Me.ButtonROMsListMoveRowsDown)
        Me.GroupBoxROMFiles.Controls.Add(Me.ButtonROMsListMoveRowsUp)
        Me.GroupBoxROMFiles.Controls.Add(Me.ButtonROMsListSwitchRows)
        Me.GroupBoxROMFiles.Controls.Add(Me.ButtonROMsListDeleteRow)
        Me.GroupBoxROMFiles.Controls.Add(Me.ButtonROMsListFontColor)
        Me.GroupBoxROMFiles.Controls.Add(Me.ButtonROMsListBackColor)
        Me.GroupBoxROMFiles.Controls.Add(Me.ButtonROMsListCMD)
        Me.GroupBoxROMFiles.Controls.Add(Me.ButtonROMsListExplorer)
        Me.GroupBoxROMFiles.Controls.Add(Me.ButtonROMsListRedo)
        Me.GroupBoxROMFiles.Controls.Add(Me.ButtonROMsListUndo)
        Me.GroupBoxROMFiles.Controls.Add(Me.ButtonClearROMsList)
        Me.GroupBoxROMFiles.Controls.Add(Me.ButtonSelectROMFiles)
        Me.GroupBoxROMFiles.Controls.Add(Me.CheckBoxProtectROMsList)
        Me.GroupBoxROMFiles.Location = New System.Drawing.Point(8, 453)
        Me.GroupBoxROMFiles.Name = "GroupBoxROMFiles"
        Me.GroupBoxROMFiles.Size = New System.Drawing.Size(800, 147)
        Me.GroupBoxROMFiles.TabIndex = 2
        Me.GroupBoxROMFiles.TabStop = False
        '
        'PictureBoxROMFilesPlus
        '
        Me.PictureBoxROMFilesPlus.Image = CType(resources.GetObject("PictureBoxROMFilesPlus.Image"), System.Drawing.Image)
        Me.PictureBoxROMFilesPlus.Location = New System.Drawing.Point(116, 12)
        Me.PictureBoxROMFilesPlus.Name = "PictureBoxROMFilesPlus"
        Me.PictureBoxROMFilesPlus.Size = New System.Drawing.Size(9, 9)
        Me.PictureBoxROMFilesPlus.TabIndex = 17
        Me.PictureBoxROMFilesPlus.TabStop = False
        Me.PictureBoxROMFilesPlus.Visible = False
        '
        'PictureBoxROMFilesMinus
        '
        Me.PictureBoxROMFilesMinus.Image = CType(resources.GetObject("PictureBoxROMFilesMinus.Image"), System.Drawing.Image)
        Me.PictureBoxROMFilesMinus.Location = New System.Drawing.Point(8, 12)
        Me.PictureBoxROMFilesMinus.Name = "PictureBoxROMFilesMinus"
        Me.PictureBoxROMFilesMinus.Size = New System.Drawing.Size(9, 9)
        Me.PictureBoxROMFilesMinus.TabIndex = 16
        Me.PictureBoxROMFilesMinus.TabStop = False
        '
        'DataGridViewROMsList
        '
        Me.DataGridViewROMsList.AllowDrop = True
        Me.DataGridViewROMsList.AllowUserToAddRows = False
        Me.DataGridViewROMsList.AllowUserToDeleteRows = False
        Me.DataGridViewROMsList.AllowUserToResizeRows = False
        Me.DataGridViewROMsList.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewROMsList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridViewROMsList.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.DataGridViewROMsList.ColumnHeadersHeight = 18
        Me.DataGridViewROMsList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridViewROMsList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.File, Me.SizeBytes, Me.Path})
        Me.DataGridViewROMsList.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridViewROMsList.EnableHeadersVisualStyles = False
        Me.DataGridViewROMsList.Location = New System.Drawing.Point(9, 47)
        Me.DataGridViewROMsList.Name = "DataGridViewROMsList"
        Me.DataGridViewROMsList.ReadOnly = True
        Me.DataGridViewROMsList.RowHeadersVisible = False
        Me.DataGridViewROMsList.RowTemplate.Height = 18
        Me.DataGridViewROMsList.RowTemplate.ReadOnly = True
        Me.DataGridViewROMsList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewROMsList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridViewROMsList.Size = New System.Drawing.Size(781, 92)
        Me.DataGridViewROMsList.TabIndex = 15
        '
        'File
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.Padding = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.File.DefaultCellStyle = DataGridViewCellStyle1
        Me.File.HeaderText = "File"
        Me.File.Name = "File"
        Me.File.ReadOnly = True
        Me.File.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.File.Width = 203
        '
        'SizeBytes
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.SizeBytes.DefaultCellStyle = DataGridViewCellStyle2
        Me.SizeBytes.HeaderText = "Size (bytes)"
        Me.SizeBytes.Name = "SizeBytes"
        Me.SizeBytes.ReadOnly = True
        Me.SizeBytes.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.SizeBytes.Width = 102
        '
        'Path
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Path.DefaultCellStyle = DataGridViewCellStyle3
        Me.Path.HeaderText = "Path"
        Me.Path.Name = "Path"
        Me.Path.ReadOnly = True
        Me.Path.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Path.Width = 473
        '
        'LabelROMFiles
        '
        Me.LabelROMFiles.AutoSize = True
        Me.LabelROMFiles.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelROMFiles.Location = New System.Drawing.Point(20, 10)
        Me.LabelROMFiles.Name = "LabelROMFiles"
        Me.LabelROMFiles.Size = New System.Drawing.Size(53, 13)
        Me.LabelROMFiles.TabIndex = 0
        Me.LabelROMFiles.Text = "ROM files"
        '
        'CheckBoxROMsListGrid
        '
        Me.CheckBoxROMsListGrid.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBoxROMsListGrid.Checked = True
        Me.CheckBoxROMsListGrid.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxROMsListGrid.Image = CType(resources.GetObject("CheckBoxROMsListGrid.Image"), System.Drawing.Image)
        Me.CheckBoxROMsListGrid.Location = New System.Drawing.Point(450, 26)
        Me.CheckBoxROMsListGrid.Name = "CheckBoxROMsListGrid"
        Me.CheckBoxROMsListGrid.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.CheckBoxROMsListGrid.Size = New System.Drawing.Size(36, 23)
        Me.CheckBoxROMsListGrid.TabIndex = 14
        Me.CheckBoxROMsListGrid.UseVisualStyleBackColor = True
        '
        'ButtonROMsListMoveRowsDown
        '
        Me.ButtonROMsListMoveRowsDown.Enabled = False
        Me.ButtonROMsListMoveRowsDown.Image = CType(resources.GetObject("ButtonROMsListMoveRowsDown.Image"), System.Drawing.Image)
        Me.ButtonROMsListMoveRowsDown.Location = New System.Drawing.Point(416, 26)
        Me.ButtonROMsListMoveRowsDown.Name = "ButtonROMsListMoveRowsDown"
        Me.ButtonROMsListMoveRowsDown.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.ButtonROMsListMoveRowsDown.Size = New System.Drawing.Size(36, 23)
        Me.ButtonROMsListMoveRowsDown.TabIndex = 13
        Me.ButtonROMsListMoveRowsDown.UseVisualStyleBackColor = True
        '
        'ButtonROMsListMoveRowsUp
        '
        Me.ButtonROMsListMoveRowsUp.Enabled = False
        Me.ButtonROMsListMoveRowsUp.Image = CType(resources.GetObject("ButtonROMsListMoveRowsUp.Image"), System.Drawing.Image)
        Me.ButtonROMsListMoveRowsUp.Location = New System.Drawing.Point(382, 26)
        Me.ButtonROMsListMoveRowsUp.Name = "ButtonROMsListMoveRowsUp"
        Me.ButtonROMsListMoveRowsUp.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.ButtonROMsListMoveRowsUp.Size = New System.Drawing.Size(36, 23)
        Me.ButtonROMsListMoveRowsUp.TabIndex = 12
        Me.ButtonROMsListMoveRowsUp.UseVisualStyleBackColor = True
        '
        'ButtonROMsListSwitchRows
        '
        Me.ButtonROMsListSwitchRows.Enabled = False
        Me.ButtonROMsListSwitchRows.Image = CType(resources.GetObject("ButtonROMsListSwitchRows.Image"), System.Drawing.Image)
        Me.ButtonROMsListSwitchRows.Location = New System.Drawing.Point(348, 26)
        Me.ButtonROMsListSwitchRows.Name = "ButtonROMsListSwitchRows"
        Me.ButtonROMsListSwitchRows.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.ButtonROMsListSwitchRows.Size = New System.Drawing.Size(36, 23)
        Me.ButtonROMsListSwitchRows.TabIndex = 11
        Me.ButtonROMsListSwitchRows.UseVisualStyleBackColor = True
        '
        'ButtonROMsListDeleteRow
        '
        Me.ButtonROMsListDeleteRow.Enabled = False
        Me.ButtonROMsListDeleteRow.Image = CType(resources.GetObject("ButtonROMsListDeleteRow.Image"), System.Drawing.Image)
        Me.ButtonROMsListDeleteRow.Location = New System.Drawing.Point(314, 26)
        Me.ButtonROMsListDeleteRow.Name = "ButtonROMsListDeleteRow"
        Me.ButtonROMsListDeleteRow.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.ButtonROMsListDeleteRow.Size = New System.Drawing.Size(36, 23)
        Me.ButtonROMsListDeleteRow.TabIndex = 10
        Me.ButtonROMsListDeleteRow.UseVisualStyleBackColor = True
        '
        'ButtonROMsListFontColor
        '
        Me.ButtonROMsListFontColor.Image = CType(resources.GetObject("ButtonROMsListFontColor.Image"), System.Drawing.Image)
        Me.ButtonROMsListFontColor.Location = New System.Drawing.Point(280, 26)
        Me.ButtonROMsListFontColor.Name = "ButtonROMsListFontColor"
        Me.ButtonROMsListFontColor.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ButtonROMsListFontColor.Size = New System.Drawing.Size(36, 23)
        Me.ButtonROMsListFontColor.TabIndex = 9
        Me.ButtonROMsListFontColor.UseVisualStyleBackColor = True
        '
        'ButtonROMsListBackColor
        '
        Me.ButtonROMsListBackColor.Image = CType(resources.GetObject("ButtonROMsListBackColor.Image"), System.Drawing.Image)
        Me.ButtonROMsListBackColor.Location = New System.Drawing.Point(246, 26)
        Me.ButtonROMsListBackColor.Name = "ButtonROMsListBackColor"
        Me.ButtonROMsListBackColor.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ButtonROMsListBackColor.Size = New System.Drawing.Size(36, 23)
        Me.ButtonROMsListBackColor.TabIndex = 8
        Me.ButtonROMsListBackColor.UseVisualStyleBackColor = True
        '
        'ButtonROMsListCMD
        '
        Me.ButtonROMsListCMD.Enabled = False
        Me.ButtonROMsListCMD.Image = CType(resources.GetObject("ButtonROMsListCMD.Image"), System.Drawing.Image)
        Me.ButtonROMsListCMD.Location = New System.Drawing.Point(212, 26)
        Me.ButtonROMsListCMD.Name = "ButtonROMsListCMD"
        Me.ButtonROMsListCMD.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.ButtonROMsListCMD.Size = New System.Drawing.Size(36, 23)
        Me.ButtonROMsListCMD.TabIndex = 7
        Me.ButtonROMsListCMD.UseVisualStyleBackColor = True
        '
        'ButtonROMsListExplorer
        '
        Me.ButtonROMsListExplorer.Enabled = False
        Me.ButtonROMsListExplorer.Image = CType(resources.GetObject("ButtonROMsListExplorer.Image"), System.Drawing.Image)
        Me.ButtonROMsListExplorer.Location = New System.Drawing.Point(178, 26)
        Me.ButtonROMsListExplorer.Name = "ButtonROMsListExplorer"
        Me.ButtonROMsListExplorer.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.ButtonROMsListExplorer.Size = New System.Drawing.Size(36, 23)
        Me.ButtonROMsListExplorer.TabIndex = 6
        Me.ButtonROMsListExplorer.UseVisualStyleBackColor = True
        '
        'ButtonROMsListRedo
        '
        Me.ButtonROMsListRedo.Enabled = False
        Me.ButtonROMsListRedo.Image = CType(resources.GetObject("ButtonROMsListRedo.Image"), System.Drawing.Image)
        Me.ButtonROMsListRedo.Location = New System.Drawing.Point(144, 26)
        Me.ButtonROMsListRedo.Name = "ButtonROMsListRedo"
        Me.ButtonROMsListRedo.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ButtonROMsListRedo.Size = New System.Drawing.Size(36, 23)
        Me.ButtonROMsListRedo.TabIndex = 5
        Me.ButtonROMsListRedo.UseVisualStyleBackColor = True
        '
        'ButtonROMsListUndo
        '
        Me.ButtonROMsListUndo.Enabled = False
        Me.ButtonROMsListUndo.Image = CType(resources.GetObject("ButtonROMsListUndo.Image"), System.Drawing.Image)
        Me.ButtonROMsListUndo.Location = New System.Drawing.Point(110, 26)
        Me.ButtonROMsListUndo.Name = "ButtonROMsListUndo"
        Me.ButtonROMsListUndo.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ButtonROMsListUndo.Size = New System.Drawing.Size(36, 23)
        Me.ButtonROMsListUndo.TabIndex = 4
        Me.ButtonROMsListUndo.UseVisualStyleBackColor = True
        '
        'ButtonClearROMsList
        '
        Me.ButtonClearROMsList.Enabled = False
        Me.ButtonClearROMsList.Image = CType(resources.GetObject("ButtonClearROMsList.Image"), System.Drawing.Image)
        Me.ButtonClearROMsList.Location = New System.Drawing.Point(76, 26)
        Me.ButtonClearROMsList.Name = "ButtonClearROMsList"
        Me.ButtonClearROMsList.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ButtonClearROMsList.Size = New System.Drawing.Size(36, 23)
        Me.ButtonClearROMsList.TabIndex = 3
        Me.ButtonClearROMsList.UseVisualStyleBackColor = True
        '
        'ButtonSelectROMFiles
        '
        Me.ButtonSelectROMFiles.Image = CType(resources.GetObject("ButtonSelectROMFiles.Image"), System.Drawing.Image)
        Me.ButtonSelectROMFiles.Location = New System.Drawing.Point(42, 26)
        Me.ButtonSelectROMFiles.Name = "ButtonSelectROMFiles"
        Me.ButtonSelectROMFiles.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.ButtonSelectROMFiles.Size = New System.Drawing.Size(36, 23)
        Me.ButtonSelectROMFiles.TabIndex = 2
        Me.ButtonSelectROMFiles.UseVisualStyleBackColor = True
        '
        'CheckBoxProtectROMsList
        '
        Me.CheckBoxProtectROMsList.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBoxProtectROMsList.Image = CType(resources.GetObject("CheckBoxProtectROMsList.Image"), System.Drawing.Image)
        Me.CheckBoxProtectROMsList.Location = New System.Drawing.Point(8, 26)
        Me.CheckBoxProtectROMsList.Name = "CheckBoxProtectROMsList"
        Me.CheckBoxProtectROMsList.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.CheckBoxProtectROMsList.Size = New System.Drawing.Size(36, 23)
        Me.CheckBoxProtectROMsList.TabIndex = 1
        Me.CheckBoxProtectROMsList.UseVisualStyleBackColor = True
        '
        'GroupBoxUnifiedROM
        '
        Me.GroupBoxUnifiedROM.Controls.Add(Me.PictureBoxUnifiedROMPlus)
        Me.GroupBoxUnifiedROM.Controls.Add(Me.PictureBoxUnifiedROMMinus)
        Me.GroupBoxUnifiedROM.Controls.Add(Me.LabelUnifiedROMPath)
        Me.GroupBoxUnifiedROM.Controls.Add(Me.LabelUnifiedROMSizeBytes)
        Me.GroupBoxUnifiedROM.Controls.Add(Me.LabelUnifiedROMFilename)
        Me.GroupBoxUnifiedROM.Controls.Add(Me.LabelUnifiedROM)
        Me.GroupBoxUnifiedROM.Controls.Add(Me.ButtonUnifiedROMFontColor)
        Me.GroupBoxUnifiedROM.Controls.Add(Me.ButtonUnifiedROMBackColor)
        Me.GroupBoxUnifiedROM.Controls.Add(Me.ButtonUnifiedROMCMD)
        Me.GroupBoxUnifiedROM.Controls.Add(Me.ButtonUnifiedROMExplorer)
        Me.GroupBoxUnifiedROM.Controls.Add(Me.ButtonUnifiedROMRedo)
        Me.GroupBoxUnifiedROM.Controls.Add(Me.ButtonUnifiedROMUndo)
        Me.GroupBoxUnifiedROM.Controls.Add(Me.ButtonUnifiedROMClear)
        Me.GroupBoxUnifiedROM.Controls.Add(Me.ButtonUnifiedROMSelect)
        Me.GroupBoxUnifiedROM.Controls.Add(Me.CheckBoxUnifiedROMLock)
        Me.GroupBoxUnifiedROM.Location = New System.Drawing.Point(8, 593)
        Me.GroupBoxUnifiedROM.Name = "GroupBoxUnifiedROM"
        Me.GroupBoxUnifiedROM.Size = New System.Drawing.Size(800, 76)
        Me.GroupBoxUnifiedROM.TabIndex = 3
        Me.GroupBoxUnifiedROM.TabStop = False
        '
        'PictureBoxUnifiedROMPlus
        '
        Me.PictureBoxUnifiedROMPlus.Image = CType(resources.GetObject("PictureBoxUnifiedROMPlus.Image"), System.Drawing.Image)
        Me.PictureBoxUnifiedROMPlus.Location = New System.Drawing.Point(116, 12)
        Me.PictureBoxUnifiedROMPlus.Name = "PictureBoxUnifiedROMPlus"
        Me.PictureBoxUnifiedROMPlus.Size = New System.Drawing.Size(9, 9)
        Me.PictureBoxUnifiedROMPlus.TabIndex = 19
        Me.PictureBoxUnifiedROMPlus.TabStop = False
        Me.PictureBoxUnifiedROMPlus.Visible = False
        '
        'PictureBoxUnifiedROMMinus
        '
        Me.PictureBoxUnifiedROMMinus.Image = CType(resources.GetObject("PictureBoxUnifiedROMMinus.Image"), System.Drawing.Image)
        Me.PictureBoxUnifiedROMMinus.Location = New System.Drawing.Point(8, 12)
        Me.PictureBoxUnifiedROMMinus.Name = "PictureBoxUnifiedROMMinus"
        Me.PictureBoxUnifiedROMMinus.Size = New System.Drawing.Size(9, 9)
        Me.PictureBoxUnifiedROMMinus.TabIndex = 18
        Me.PictureBoxUnifiedROMMinus.TabStop = False
        '
        'LabelUnifiedROMPath
        '
        Me.LabelUnifiedROMPath.AllowDrop = True
        Me.LabelUnifiedROMPath.BackColor = System.Drawing.Color.White
        Me.LabelUnifiedROMPath.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelUnifiedROMPath.ForeColor = System.Drawing.Color.Black
        Me.LabelUnifiedROMPath.Location = New System.Drawing.Point(315, 48)
        Me.LabelUnifiedROMPath.Name = "LabelUnifiedROMPath"
        Me.LabelUnifiedROMPath.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.LabelUnifiedROMPath.Size = New System.Drawing.Size(475, 20)
        Me.LabelUnifiedROMPath.TabIndex = 12
        Me.LabelUnifiedROMPath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelUnifiedROMSizeBytes
        '
        Me.LabelUnifiedROMSizeBytes.AllowDrop = True
        Me.LabelUnifiedROMSizeBytes.BackColor = System.Drawing.Color.White
        Me.LabelUnifiedROMSizeBytes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelUnifiedROMSizeBytes.ForeColor = System.Drawing.Color.Black
        Me.LabelUnifiedROMSizeBytes.Location = New System.Drawing.Point(213, 48)
        Me.LabelUnifiedROMSizeBytes.Name = "LabelUnifiedROMSizeBytes"
        Me.LabelUnifiedROMSizeBytes.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.LabelUnifiedROMSizeBytes.Size = New System.Drawing.Size(102, 20)
        Me.LabelUnifiedROMSizeBytes.TabIndex = 11
        Me.LabelUnifiedROMSizeBytes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelUnifiedROMFilename
        '
        Me.LabelUnifiedROMFilename.AllowDrop = True
        Me.LabelUnifiedROMFilename.BackColor = System.Drawing.Color.White
        Me.LabelUnifiedROMFilename.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelUnifiedROMFilename.ForeColor = System.Drawing.Color.Black
        Me.LabelUnifiedROMFilename.Location = New System.Drawing.Point(9, 48)
        Me.LabelUnifiedROMFilename.Name = "LabelUnifiedROMFilename"
        Me.LabelUnifiedROMFilename.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.LabelUnifiedROMFilename.Size = New System.Drawing.Size(204, 20)
        Me.LabelUnifiedROMFilename.TabIndex = 10
        Me.LabelUnifiedROMFilename.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelUnifiedROM
        '
        Me.LabelUnifiedROM.AutoSize = True
        Me.LabelUnifiedROM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelUnifiedROM.Location = New System.Drawing.Point(20, 10)
        Me.LabelUnifiedROM.Name = "LabelUnifiedROM"
        Me.LabelUnifiedROM.Size = New System.Drawing.Size(68, 13)
        Me.LabelUnifiedROM.TabIndex = 0
        Me.LabelUnifiedROM.Text = "Unified ROM"
        '
        'ButtonUnifiedROMFontColor
        '
        Me.ButtonUnifiedROMFontColor.Image = CType(resources.GetObject("ButtonUnifiedROMFontColor.Image"), System.Drawing.Image)
        Me.ButtonUnifiedROMFontColor.Location = New System.Drawing.Point(280, 26)
        Me.ButtonUnifiedROMFontColor.Name = "ButtonUnifiedROMFontColor"
        Me.ButtonUnifiedROMFontColor.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ButtonUnifiedROMFontColor.Size = New System.Drawing.Size(36, 23)
        Me.ButtonUnifiedROMFontColor.TabIndex = 9
        Me.ButtonUnifiedROMFontColor.UseVisualStyleBackColor = True
        '
        'ButtonUnifiedROMBackColor
        '
        Me.ButtonUnifiedROMBackColor.Image = CType(resources.GetObject("ButtonUnifiedROMBackColor.Image"), System.Drawing.Image)
        Me.ButtonUnifiedROMBackColor.Location = New System.Drawing.Point(246, 26)
        Me.ButtonUnifiedROMBackColor.Name = "ButtonUnifiedROMBackColor"
        Me.ButtonUnifiedROMBackColor.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ButtonUnifiedROMBackColor.Size = New System.Drawing.Size(36, 23)
        Me.ButtonUnifiedROMBackColor.TabIndex = 8
        Me.ButtonUnifiedROMBackColor.UseVisualStyleBackColor = True
        '
        'ButtonUnifiedROMCMD
        '
        Me.ButtonUnifiedROMCMD.Enabled = False
        Me.ButtonUnifiedROMCMD.Image = CType(resources.GetObject("ButtonUnifiedROMCMD.Image"), System.Drawing.Image)
        Me.ButtonUnifiedROMCMD.Location = New System.Drawing.Point(212, 26)
        Me.ButtonUnifiedROMCMD.Name = "ButtonUnifiedROMCMD"
        Me.ButtonUnifiedROMCMD.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.ButtonUnifiedROMCMD.Size = New System.Drawing.Size(36, 23)
        Me.ButtonUnifiedROMCMD.TabIndex = 7
        Me.ButtonUnifiedROMCMD.UseVisualStyleBackColor = True
        '
        'ButtonUnifiedROMExplorer
        '
        Me.ButtonUnifiedROMExplorer.Enabled = False
        Me.ButtonUnifiedROMExplorer.Image = CType(resources.GetObject("ButtonUnifiedROMExplorer.Image"), System.Drawing.Image)
        Me.ButtonUnifiedROMExplorer.Location = New System.Drawing.Point(178, 26)
        Me.ButtonUnifiedROMExplorer.Name = "ButtonUnifiedROMExplorer"
        Me.ButtonUnifiedROMExplorer.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.ButtonUnifiedROMExplorer.Size = New System.Drawing.Size(36, 23)
        Me.ButtonUnifiedROMExplorer.TabIndex = 6
        Me.ButtonUnifiedROMExplorer.UseVisualStyleBackColor = True
        '
        'ButtonUnifiedROMRedo
        '
        Me.ButtonUnifiedROMRedo.Enabled = False
        Me.ButtonUnifiedROMRedo.Image = CType(resources.GetObject("ButtonUnifiedROMRedo.Image"), System.Drawing.Image)
        Me.ButtonUnifiedROMRedo.Location = New System.Drawing.Point(144, 26)
        Me.ButtonUnifiedROMRedo.Name = "ButtonUnifiedROMRedo"
        Me.ButtonUnifiedROMRedo.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ButtonUnifiedROMRedo.Size = New System.Drawing.Size(36, 23)
        Me.ButtonUnifiedROMRedo.TabIndex = 5
        Me.ButtonUnifiedROMRedo.UseVisualStyleBackColor = True
        '
        'ButtonUnifiedROMUndo
        '
        Me.ButtonUnifiedROMUndo.Enabled = False
        Me.ButtonUnifiedROMUndo.Image = CType(resources.GetObject("ButtonUnifiedROMUndo.Image"), System.Drawing.Image)
        Me.ButtonUnifiedROMUndo.Location = New System.Drawing.Point(110, 26)
        Me.ButtonUnifiedROMUndo.Name = "ButtonUnifiedROMUndo"
        Me.ButtonUnifiedROMUndo.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ButtonUnifiedROMUndo.Size = New System.Drawing.Size(36, 23)
        Me.ButtonUnifiedROMUndo.TabIndex = 4
        Me.ButtonUnifiedROMUndo.UseVisualStyleBackColor = True
        '
        'ButtonUnifiedROMClear
        '
        Me.ButtonUnifiedROMClear.Enabled = False
        Me.ButtonUnifiedROMClear.Image = CType(resources.GetObject("ButtonUnifiedROMClear.Image"), System.Drawing.Image)
        Me.ButtonUnifiedROMClear.Location = New System.Drawing.Point(76, 26)
        Me.ButtonUnifiedROMClear.Name = "ButtonUnifiedROMClear"
        Me.ButtonUnifiedROMClear.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ButtonUnifiedROMClear.Size = New System.Drawing.Size(36, 23)
        Me.ButtonUnifiedROMClear.TabIndex = 3
        Me.ButtonUnifiedROMClear.UseVisualStyleBackColor = True
        '
        'ButtonUnifiedROMSelect
        '
        Me.ButtonUnifiedROMSelect.Image = CType(resources.GetObject("ButtonUnifiedROMSelect.Image"), System.Drawing.Image)
        Me.ButtonUnifiedROMSelect.Location = New System.Drawing.Point(42, 26)
        Me.ButtonUnifiedROMSelect.Name = "ButtonUnifiedROMSelect"
        Me.ButtonUnifiedROMSelect.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.ButtonUnifiedROMSelect.Size = New System.Drawing.Size(36, 23)
        Me.ButtonUnifiedROMSelect.TabIndex = 2
        Me.ButtonUnifiedROMSelect.UseVisualStyleBackColor = True
        '
        'CheckBoxUnifiedROMLock
        '
        Me.CheckBoxUnifiedROMLock.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBoxUnifiedROMLock.Image = CType(resources.GetObject("CheckBoxUnifiedROMLock.Image"), System.Drawing.Image)
        Me.CheckBoxUnifiedROMLock.Location = New System.Drawing.Point(8, 26)
        Me.CheckBoxUnifiedROMLock.Name = "CheckBoxUnifiedROMLock"
        Me.CheckBoxUnifiedROMLock.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.CheckBoxUnifiedROMLock.Size = New System.Drawing.Size(36, 23)
        Me.CheckBoxUnifiedROMLock.TabIndex = 1
        Me.CheckBoxUnifiedROMLock.UseVisualStyleBackColor = True
        '
        'GroupBoxZIPFile
        '
        Me.GroupBoxZIPFile.Controls.Add(Me.PictureBoxZIPFilePlus)
        Me.GroupBoxZIPFile.Controls.Add(Me.PictureBoxZIPFileMinus)
        Me.GroupBoxZIPFile.Controls.Add(Me.LabelZIPFilePath)
        Me.GroupBoxZIPFile.Controls.Add(Me.LabelZIPFileSizeBytes)
        Me.GroupBoxZIPFile.Controls.Add(Me.LabelZIPFileFilename)
        Me.GroupBoxZIPFile.Controls.Add(Me.LabelZIPFile)
        Me.GroupBoxZIPFile.Controls.Add(Me.ButtonZIPFileFontColor)
        Me.GroupBoxZIPFile.Controls.Add(Me.ButtonZIPFileBackColor)
        Me.GroupBoxZIPFile.Controls.Add(Me.ButtonZIPFileCMD)
        Me.GroupBoxZIPFile.Controls.Add(Me.ButtonZIPFileExplorer)
        Me.GroupBoxZIPFile.Controls.Add(Me.ButtonZIPFileRedo)
        Me.GroupBoxZIPFile.Controls.Add(Me.ButtonZIPFileUndo)
        Me.GroupBoxZIPFile.Controls.Add(Me.ButtonZIPFileClear)
        Me.GroupBoxZIPFile.Controls.Add(Me.ButtonZIPFileSelect)
        Me.GroupBoxZIPFile.Controls.Add(Me.CheckBoxZIPFileLock)
        Me.GroupBoxZIPFile.Location = New System.Drawing.Point(8, 662)
        Me.GroupBoxZIPFile.Name = "GroupBoxZIPFile"
        Me.GroupBoxZIPFile.Size = New System.Drawing.Size(800, 76)
        Me.GroupBoxZIPFile.TabIndex = 4
        Me.GroupBoxZIPFile.TabStop = False
        '
        'PictureBoxZIPFilePlus
        '
        Me.PictureBoxZIPFilePlus.Image = CType(resources.GetObject("PictureBoxZIPFilePlus.Image"), System.Drawing.Image)
        Me.PictureBoxZIPFilePlus.Location = New System.Drawing.Point(116, 12)
        Me.PictureBoxZIPFilePlus.Name = "PictureBoxZIPFilePlus"
        Me.PictureBoxZIPFilePlus.Size = New System.Drawing.Size(9, 9)
        Me.PictureBoxZIPFilePlus.TabIndex = 19
        Me.PictureBoxZIPFilePlus.TabStop = False
        Me.PictureBoxZIPFilePlus.Visible = False
        '
        'PictureBoxZIPFileMinus
        '
        Me.PictureBoxZIPFileMinus.Image = CType(resources.GetObject("PictureBoxZIPFileMinus.Image"), System.Drawing.Image)
        Me.PictureBoxZIPFileMinus.Location = New System.Drawing.Point(8, 12)
        Me.PictureBoxZIPFileMinus.Name = "PictureBoxZIPFileMinus"
        Me.PictureBoxZIPFileMinus.Size = New System.Drawing.Size(9, 9)
        Me.PictureBoxZIPFileMinus.TabIndex = 18
        Me.PictureBoxZIPFileMinus.TabStop = False
        '
        'LabelZIPFilePath
        '
        Me.LabelZIPFilePath.AllowDrop = True
        Me.LabelZIPFilePath.BackColor = System.Drawing.Color.White
        Me.LabelZIPFilePath.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelZIPFilePath.ForeColor = System.Drawing.Color.Black
        Me.LabelZIPFilePath.Location = New System.Drawing.Point(315, 48)
        Me.LabelZIPFilePath.Name = "LabelZIPFilePath"
        Me.LabelZIPFilePath.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.LabelZIPFilePath.Size = New System.Drawing.Size(475, 20)
        Me.LabelZIPFilePath.TabIndex = 12
        Me.LabelZIPFilePath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelZIPFileSizeBytes
        '
        Me.LabelZIPFileSizeBytes.AllowDrop = True
        Me.LabelZIPFileSizeBytes.BackColor = System.Drawing.Color.White
        Me.LabelZIPFileSizeBytes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelZIPFileSizeBytes.ForeColor = System.Drawing.Color.Black
        Me.LabelZIPFileSizeBytes.Location = New System.Drawing.Point(213, 48)
        Me.LabelZIPFileSizeBytes.Name = "LabelZIPFileSizeBytes"
        Me.LabelZIPFileSizeBytes.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.LabelZIPFileSizeBytes.Size = New System.Drawing.Size(102, 20)
        Me.LabelZIPFileSizeBytes.TabIndex = 11
        Me.LabelZIPFileSizeBytes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelZIPFileFilename
        '
        Me.LabelZIPFileFilename.AllowDrop = True
        Me.LabelZIPFileFilename.BackColor = System.Drawing.Color.White
        Me.LabelZIPFileFilename.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelZIPFileFilename.ForeColor = System.Drawing.Color.Black
        Me.LabelZIPFileFilename.Location = New System.Drawing.Point(9, 48)
        Me.LabelZIPFileFilename.Name = "LabelZIPFileFilename"
        Me.LabelZIPFileFilename.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.LabelZIPFileFilename.Size = New System.Drawing.Size(204, 20)
        Me.LabelZIPFileFilename.TabIndex = 10
        Me.LabelZIPFileFilename.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelZIPFile
        '
        Me.LabelZIPFile.AutoSize = True
        Me.LabelZIPFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelZIPFile.Location = New System.Drawing.Point(20, 10)
        Me.LabelZIPFile.Name = "LabelZIPFile"
        Me.LabelZIPFile.Size = New System.Drawing.Size(40, 13)
        Me.LabelZIPFile.TabIndex = 0
        Me.LabelZIPFile.Text = "ZIP file"
        '
        'ButtonZIPFileFontColor
        '
        Me.ButtonZIPFileFontColor.Image = CType(resources.GetObject("ButtonZIPFileFontColor.Image"), System.Drawing.Image)
        Me.ButtonZIPFileFontColor.Location = New System.Drawing.Point(280, 26)
        Me.ButtonZIPFileFontColor.Name = "ButtonZIPFileFontColor"
        Me.ButtonZIPFileFontColor.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ButtonZIPFileFontColor.Size = New System.Drawing.Size(36, 23)
        Me.ButtonZIPFileFontColor.TabIndex = 9
        Me.ButtonZIPFileFontColor.UseVisualStyleBackColor = True
        '
        'ButtonZIPFileBackColor
        '
        Me.ButtonZIPFileBackColor.Image = CType(resources.GetObject("ButtonZIPFileBackColor.Image"), System.Drawing.Image)
        Me.ButtonZIPFileBackColor.Location = New System.Drawing.Point(246, 26)
        Me.ButtonZIPFileBackColor.Name = "ButtonZIPFileBackColor"
        Me.ButtonZIPFileBackColor.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ButtonZIPFileBackColor.Size = New System.Drawing.Size(36, 23)
        Me.ButtonZIPFileBackColor.TabIndex = 8
        Me.ButtonZIPFileBackColor.UseVisualStyleBackColor = True
        '
        'ButtonZIPFileCMD
        '
        Me.ButtonZIPFileCMD.Enabled = False
        Me.ButtonZIPFileCMD.Image = CType(resources.GetObject("ButtonZIPFileCMD.Image"), System.Drawing.Image)
        Me.ButtonZIPFileCMD.Location = New System.Drawing.Point(212, 26)
        Me.ButtonZIPFileCMD.Name = "ButtonZIPFileCMD"
        Me.ButtonZIPFileCMD.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.ButtonZIPFileCMD.Size = New System.Drawing.Size(36, 23)
        Me.ButtonZIPFileCMD.TabIndex = 7
        Me.ButtonZIPFileCMD.UseVisualStyleBackColor = True
        '
        'ButtonZIPFileExplorer
        '
        Me.ButtonZIPFileExplorer.Enabled = False
        Me.ButtonZIPFileExplorer.Image = CType(resources.GetObject("ButtonZIPFileExplorer.Image"), System.Drawing.Image)
        Me.ButtonZIPFileExplorer.Location = New System.Drawing.Point(178, 26)
        Me.ButtonZIPFileExplorer.Name = "ButtonZIPFileExplorer"
        Me.ButtonZIPFileExplorer.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.ButtonZIPFileExplorer.Size = New System.Drawing.Size(36, 23)
        Me.ButtonZIPFileExplorer.TabIndex = 6
        Me.ButtonZIPFileExplorer.UseVisualStyleBackColor = True
        '
        'ButtonZIPFileRedo
        '
        Me.ButtonZIPFileRedo.Enabled = False
        Me.ButtonZIPFileRedo.Image = CType(resources.GetObject("ButtonZIPFileRedo.Image"), System.Drawing.Image)
        Me.ButtonZIPFileRedo.Location = New System.Drawing.Point(144, 26)
        Me.ButtonZIPFileRedo.Name = "ButtonZIPFileRedo"
        Me.ButtonZIPFileRedo.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ButtonZIPFileRedo.Size = New System.Drawing.Size(36, 23)
        Me.ButtonZIPFileRedo.TabIndex = 5
        Me.ButtonZIPFileRedo.UseVisualStyleBackColor = True
        '
        'ButtonZIPFileUndo
        '
        Me.ButtonZIPFileUndo.Enabled = False
        Me.ButtonZIPFileUndo.Image = CType(resources.GetObject("ButtonZIPFileUndo.Image"), System.Drawing.Image)
        Me.ButtonZIPFileUndo.Location = New System.Drawing.Point(110, 26)
        Me.ButtonZIPFileUndo.Name = "ButtonZIPFileUndo"
        Me.ButtonZIPFileUndo.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ButtonZIPFileUndo.Size = New System.Drawing.Size(36, 23)
        Me.ButtonZIPFileUndo.TabIndex = 4
        Me.ButtonZIPFileUndo.UseVisualStyleBackColor = True
        '
        'ButtonZIPFileClear
        '
        Me.ButtonZIPFileClear.Enabled = False
        Me.ButtonZIPFileClear.Image = CType(resources.GetObject("ButtonZIPFileClear.Image"), System.Drawing.Image)
        Me.ButtonZIPFileClear.Location = New System.Drawing.Point(76, 26)
        Me.ButtonZIPFileClear.Name = "ButtonZIPFileClear"
        Me.ButtonZIPFileClear.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ButtonZIPFileClear.Size = New System.Drawing.Size(36, 23)
        Me.ButtonZIPFileClear.TabIndex = 3
        Me.ButtonZIPFileClear.UseVisualStyleBackColor = True
        '
        'ButtonZIPFileSelect
        '
        Me.ButtonZIPFileSelect.Image = CType(resources.GetObject("ButtonZIPFileSelect.Image"), System.Drawing.Image)
        Me.ButtonZIPFileSelect.Location = New System.Drawing.Point(42, 26)
        Me.ButtonZIPFileSelect.Name = "ButtonZIPFileSelect"
        Me.ButtonZIPFileSelect.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.ButtonZIPFileSelect.Size = New System.Drawing.Size(36, 23)
        Me.ButtonZIPFileSelect.TabIndex = 2
        Me.ButtonZIPFileSelect.UseVisualStyleBackColor = True
        '
        'CheckBoxZIPFileLock
        '
        Me.CheckBoxZIPFileLock.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBoxZIPFileLock.Image = CType(resources.GetObject("CheckBoxZIPFileLock.Image"), System.Drawing.Image)
        Me.CheckBoxZIPFileLock.Location = New System.Drawing.Point(8, 26)
        Me.CheckBoxZIPFileLock.Name = "CheckBoxZIPFileLock"
        Me.CheckBoxZIPFileLock.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.CheckBoxZIPFileLock.Size = New System.Drawing.Size(36, 23)
        Me.CheckBoxZIPFileLock.TabIndex = 1
        Me.CheckBoxZIPFileLock.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 813)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(800, 10)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.TabIndex = 6
        '
        'GroupBoxLanguage
        '
        Me.GroupBoxLanguage.Controls.Add(Me.ButtonRemoveCustomLanguage)
        Me.GroupBoxLanguage.Controls.Add(Me.ButtonAddCustomLanguage)
        Me.GroupBoxLanguage.Controls.Add(Me.RadioButtonCustomLanguage)
        Me.GroupBoxLanguage.Controls.Add(Me.RadioButtonGreek)
        Me.GroupBoxLanguage.Controls.Add(Me.RadioButtonEnglish)
        Me.GroupBoxLanguage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBoxLanguage.Location = New System.Drawing.Point(8, 216)
        Me.GroupBoxLanguage.Name = "GroupBoxLanguage"
        Me.GroupBoxLanguage.Size = New System.Drawing.Size(248, 51)
        Me.GroupBoxLanguage.TabIndex = 0
        Me.GroupBoxLanguage.TabStop = False
        Me.GroupBoxLanguage.Text = "Language"
        '
        'ButtonRemoveCustomLanguage
        '
        Me.ButtonRemoveCustomLanguage.Enabled = False
        Me.ButtonRemoveCustomLanguage.Image = CType(resources.GetObject("ButtonRemoveCustomLanguage.Image"), System.Drawing.Image)
        Me.ButtonRemoveCustomLanguage.Location = New System.Drawing.Point(193, 15)
        Me.ButtonRemoveCustomLanguage.Name = "ButtonRemoveCustomLanguage"
        Me.ButtonRemoveCustomLanguage.Size = New System.Drawing.Size(48, 28)
        Me.ButtonRemoveCustomLanguage.TabIndex = 4
        Me.ButtonRemoveCustomLanguage.UseVisualStyleBackColor = True
        Me.ButtonRemoveCustomLanguage.Visible = False
        '
        'ButtonAddCustomLanguage
        '
        Me.ButtonAddCustomLanguage.Image = CType(resources.GetObject("ButtonAddCustomLanguage.Image"), System.Drawing.Image)
        Me.ButtonAddCustomLanguage.Location = New System.Drawing.Point(147, 15)
        Me.ButtonAddCustomLanguage.Name = "ButtonAddCustomLanguage"
        Me.ButtonAddCustomLanguage.Size = New System.Drawing.Size(48, 28)
        Me.ButtonAddCustomLanguage.TabIndex = 3
        Me.ButtonAddCustomLanguage.UseVisualStyleBackColor = True
        Me.ButtonAddCustomLanguage.Visible = False
        '
        'RadioButtonCustomLanguage
        '
        Me.RadioButtonCustomLanguage.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButtonCustomLanguage.Checked = True
        Me.RadioButtonCustomLanguage.Location = New System.Drawing.Point(101, 15)
        Me.RadioButtonCustomLanguage.Name = "RadioButtonCustomLanguage"
        Me.RadioButtonCustomLanguage.Size = New System.Drawing.Size(48, 28)
        Me.RadioButtonCustomLanguage.TabIndex = 2
        Me.RadioButtonCustomLanguage.TabStop = True
        Me.RadioButtonCustomLanguage.UseVisualStyleBackColor = True
        Me.RadioButtonCustomLanguage.Visible = False
        '
        'RadioButtonGreek
        '
        Me.RadioButtonGreek.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButtonGreek.Image = CType(resources.GetObject("RadioButtonGreek.Image"), System.Drawing.Image)
        Me.RadioButtonGreek.Location = New System.Drawing.Point(9, 15)
        Me.RadioButtonGreek.Name = "RadioButtonGreek"
        Me.RadioButtonGreek.Size = New System.Drawing.Size(48, 28)
        Me.RadioButtonGreek.TabIndex = 0
        Me.RadioButtonGreek.UseVisualStyleBackColor = True
        '
        'RadioButtonEnglish
        '
        Me.RadioButtonEnglish.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButtonEnglish.Checked = True
        Me.RadioButtonEnglish.Image = CType(resources.GetObject("RadioButtonEnglish.Image"), System.Drawing.Image)
        Me.RadioButtonEnglish.Location = New System.Drawing.Point(55, 15)
        Me.RadioButtonEnglish.Name = "RadioButtonEnglish"
        Me.RadioButtonEnglish.Size = New System.Drawing.Size(48, 28)
        Me.RadioButtonEnglish.TabIndex = 1
        Me.RadioButtonEnglish.TabStop = True
        Me.RadioButtonEnglish.UseVisualStyleBackColor = True
        '
        'ButtonJoinROMFiles
        '
        Me.ButtonJoinROMFiles.Enabled = False
        Me.ButtonJoinROMFiles.Image = CType(resources.GetObject("ButtonJoinROMFiles.Image"), System.Drawing.Image)
        Me.ButtonJoinROMFiles.Location = New System.Drawing.Point(8, 829)
        Me.ButtonJoinROMFiles.Name = "ButtonJoinROMFiles"
        Me.ButtonJoinROMFiles.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ButtonJoinROMFiles.Size = New System.Drawing.Size(59, 46)
        Me.ButtonJoinROMFiles.TabIndex = 7
        Me.ButtonJoinROMFiles.UseVisualStyleBackColor = True
        '
        'ButtonSeparateROMFiles
        '
        Me.ButtonSeparateROMFiles.Enabled = False
        Me.ButtonSeparateROMFiles.Image = CType(resources.GetObject("ButtonSeparateROMFiles.Image"), System.Drawing.Image)
        Me.ButtonSeparateROMFiles.Location = New System.Drawing.Point(65, 829)
        Me.ButtonSeparateROMFiles.Name = "ButtonSeparateROMFiles"
        Me.ButtonSeparateROMFiles.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ButtonSeparateROMFiles.Size = New System.Drawing.Size(59, 46)
        Me.ButtonSeparateROMFiles.TabIndex = 8
        Me.ButtonSeparateROMFiles.UseVisualStyleBackColor = True
        '
        'ButtonAddROMInZIPFile
        '
        Me.ButtonAddROMInZIPFile.Enabled = False
        Me.ButtonAddROMInZIPFile.Image = CType(resources.GetObject("ButtonAddROMInZIPFile.Image"), System.Drawing.Image)
        Me.ButtonAddROMInZIPFile.Location = New System.Drawing.Point(122, 829)
        Me.ButtonAddROMInZIPFile.Name = "ButtonAddROMInZIPFile"
        Me.ButtonAddROMInZIPFile.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.ButtonAddROMInZIPFile.Size = New System.Drawing.Size(59, 46)
        Me.ButtonAddROMInZIPFile.TabIndex = 9
        Me.ButtonAddROMInZIPFile.UseVisualStyleBackColor = True
        '
        'ButtonOpenSettings
        '
        Me.ButtonOpenSettings.Image = CType(resources.GetObject("ButtonOpenSettings.Image"), System.Drawing.Image)
        Me.ButtonOpenSettings.Location = New System.Drawing.Point(236, 829)
        Me.ButtonOpenSettings.Name = "ButtonOpenSettings"
        Me.ButtonOpenSettings.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ButtonOpenSettings.Size = New System.Drawing.Size(59, 46)
        Me.ButtonOpenSettings.TabIndex = 11
        Me.ButtonOpenSettings.UseVisualStyleBackColor = True
        '
        'ButtonSaveSettings
        '
        Me.ButtonSaveSettings.Image = CType(resources.GetObject("ButtonSaveSettings.Image"), System.Drawing.Image)
        Me.ButtonSaveSettings.Location = New System.Drawing.Point(293, 829)
        Me.ButtonSaveSettings.Name = "ButtonSaveSettings"
        Me.ButtonSaveSettings.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ButtonSaveSettings.Size = New System.Drawing.Size(59, 46)
        Me.ButtonSaveSettings.TabIndex = 12
        Me.ButtonSaveSettings.UseVisualStyleBackColor = True
        '
        'ButtonLoadSettings
        '
        Me.ButtonLoadSettings.Image = CType(resources.GetObject("ButtonLoadSettings.Image"), System.Drawing.Image)
        Me.ButtonLoadSettings.Location = New System.Drawing.Point(350, 829)
        Me.ButtonLoadSettings.Name = "ButtonLoadSettings"
        Me.ButtonLoadSettings.Padding = New System.Windows.Forms.Padding(5, 2, 0, 0)
        Me.ButtonLoadSettings.Size = New System.Drawing.Size(59, 46)
        Me.ButtonLoadSettings.TabIndex = 13
        Me.ButtonLoadSettings.UseVisualStyleBackColor = True
        '
        'ButtonLoadDefaultSettings
        '
        Me.ButtonLoadDefaultSettings.Image = CType(resources.GetObject("ButtonLoadDefaultSettings.Image"), System.Drawing.Image)
        Me.ButtonLoadDefaultSettings.Location = New System.Drawing.Point(407, 829)
        Me.ButtonLoadDefaultSettings.Name = "ButtonLoadDefaultSettings"
        Me.ButtonLoadDefaultSettings.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ButtonLoadDefaultSettings.Size = New System.Drawing.Size(59, 46)
        Me.ButtonLoadDefaultSettings.TabIndex = 14
        Me.ButtonLoadDefaultSettings.UseVisualStyleBackColor = True
        '
        'ButtonAbout
        '
        Me.ButtonAbout.Image = CType(resources.GetObject("ButtonAbout.Image"), System.Drawing.Image)
        Me.ButtonAbout.Location = New System.Drawing.Point(578, 829)
        Me.ButtonAbout.Name = "ButtonAbout"
        Me.ButtonAbout.Padding = New System.Windows.Forms.Padding(2, 2, 0, 0)
        Me.ButtonAbout.Size = New System.Drawing.Size(59, 46)
        Me.ButtonAbout.TabIndex = 17
        Me.ButtonAbout.UseVisualStyleBackColor = True
        '
        'ButtonHelp
        '
        Me.ButtonHelp.Image = CType(resources.GetObject("ButtonHelp.Image"), System.Drawing.Image)
        Me.ButtonHelp.Location = New System.Drawing.Point(635, 829)
        Me.ButtonHelp.Name = "ButtonHelp"
        Me.ButtonHelp.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.ButtonHelp.Size = New System.Drawing.Size(59, 46)
        Me.ButtonHelp.TabIndex = 18
        Me.ButtonHelp.UseVisualStyleBackColor = True
        '
        'ButtonMinimize
        '
        Me.ButtonMinimize.Image = CType(resources.GetObject("ButtonMinimize.Image"), System.Drawing.Image)
        Me.ButtonMinimize.Location = New System.Drawing.Point(692, 829)
        Me.ButtonMinimize.Name = "ButtonMinimize"
        Me.ButtonMinimize.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ButtonMinimize.Size = New System.Drawing.Size(59, 46)
        Me.ButtonMinimize.TabIndex = 19
        Me.ButtonMinimize.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.Image = CType(resources.GetObject("ButtonExit.Image"), System.Drawing.Image)
        Me.ButtonExit.Location = New System.Drawing.Point(749, 829)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(59, 46)
        Me.ButtonExit.TabIndex = 20
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFile, Me.MenuAction, Me.MenuSettings, Me.MenuHelpMain})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(816, 24)
        Me.MenuStrip1.TabIndex = 17
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MenuFile
        '
        Me.MenuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuClearFileSelections, Me.MenuOpenFileSelections, Me.MenuSaveFileSelections, Me.RecentFileSelections, Me.ToolStripSeparator2, Me.MenuExit})
        Me.MenuFile.Name = "MenuFile"
        Me.MenuFile.Size = New System.Drawing.Size(37, 20)
        Me.MenuFile.Text = "File"
        '
        'MenuClearFileSelections
        '
        Me.MenuClearFileSelections.Enabled = False
        Me.MenuClearFileSelections.Image = CType(resources.GetObject("MenuClearFileSelections.Image"), System.Drawing.Image)
        Me.MenuClearFileSelections.Name = "MenuClearFileSelections"
        Me.MenuClearFileSelections.Size = New System.Drawing.Size(184, 22)
        Me.MenuClearFileSelections.Text = "Clear file selections"
        '
        'MenuOpenFileSelections
        '
        Me.MenuOpenFileSelections.Image = CType(resources.GetObject("MenuOpenFileSelections.Image"), System.Drawing.Image)
        Me.MenuOpenFileSelections.Name = "MenuOpenFileSelections"
        Me.MenuOpenFileSelections.Size = New System.Drawing.Size(184, 22)
        Me.MenuOpenFileSelections.Text = "Open file selections"
        '
        'MenuSaveFileSelections
        '
        Me.MenuSaveFileSelections.Enabled = False
        Me.MenuSaveFileSelections.Image = CType(resources.GetObject("MenuSaveFileSelections.Image"), System.Drawing.Image)
        Me.MenuSaveFileSelections.Name = "MenuSaveFileSelections"
        Me.MenuSaveFileSelections.Size = New System.Drawing.Size(184, 22)
        Me.MenuSaveFileSelections.Text = "Save file selections"
        '
        'RecentFileSelections
        '
        Me.RecentFileSelections.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuRecentFileSelection1, Me.MenuRecentFileSelection2, Me.MenuRecentFileSelection3, Me.MenuRecentFileSelection4, Me.MenuRecentFileSelection5, Me.MenuRecentFileSelection6, Me.MenuRecentFileSelection7, Me.MenuRecentFileSelection8, Me.MenuRecentFileSelection9, Me.MenuRecentFileSelection10, Me.MenuRecentFileSelection11, Me.MenuRecentFileSelection12, Me.MenuRecentFileSelection13, Me.MenuRecentFileSelection14, Me.MenuRecentFileSelection15, Me.MenuRecentFileSelection16, Me.MenuRecentFileSelection17, Me.MenuRecentFileSelection18, Me.MenuRecentFileSelection19, Me.MenuRecentFileSelection20, Me.ToolStripSeparator5, Me.MenuClearAllRecentFileSelections})
        Me.RecentFileSelections.Image = CType(resources.GetObject("RecentFileSelections.Image"), System.Drawing.Image)
        Me.RecentFileSelections.Name = "RecentFileSelections"
        Me.RecentFileSelections.Size = New System.Drawing.Size(184, 22)
        Me.RecentFileSelections.Text = "Recent file selections"
        '
        'MenuRecentFileSelection1
        '
        Me.MenuRecentFileSelection1.Name = "MenuRecentFileSelection1"
        Me.MenuRecentFileSelection1.Size = New System.Drawing.Size(226, 22)
        Me.MenuRecentFileSelection1.Tag = ""
        Me.MenuRecentFileSelection1.Text = "Recent file selection 1"
        '
        'MenuRecentFileSelection2
        '
        Me.MenuRecentFileSelection2.Name = "MenuRecentFileSelection2"
        Me.MenuRecentFileSelection2.Size = New System.Drawing.Size(226, 22)
        Me.MenuRecentFileSelection2.Tag = ""
        Me.MenuRecentFileSelection2.Text = "Recent file selection 2"
        '
        'MenuRecentFileSelection3
        '
        Me.MenuRecentFileSelection3.Name = "MenuRecentFileSelection3"
        Me.MenuRecentFileSelection3.Size = New System.Drawing.Size(226, 22)
        Me.MenuRecentFileSelection3.Tag = ""
        Me.MenuRecentFileSelection3.Text = "Recent file selection 3"
        '
        'MenuRecentFileSelection4
        '
        Me.MenuRecentFileSelection4.Name = "MenuRecentFileSelection4"
        Me.MenuRecentFileSelection4.Size = New System.Drawing.Size(226, 22)
        Me.MenuRecentFileSelection4.Tag = ""
        Me.MenuRecentFileSelection4.Text = "Recent file selection 4"
        '
        'MenuRecentFileSelection5
        '
        Me.MenuRecentFileSelection5.Name = "MenuRecentFileSelection5"
        Me.MenuRecentFileSelection5.Size = New System.Drawing.Size(226, 22)
        Me.MenuRecentFileSelection5.Tag = ""
        Me.MenuRecentFileSelection5.Text = "Recent file selection 5"
        '
        'MenuRecentFileSelection6
        '
        Me.MenuRecentFileSelection6.Name = "MenuRecentFileSelection6"
        Me.MenuRecentFileSelection6.Size = New System.Drawing.Size(226, 22)
        Me.MenuRecentFileSelection6.Tag = ""
        Me.MenuRecentFileSelection6.Text = "Recent file selection 6"
        '
        'MenuRecentFileSelection7
        '
        Me.MenuRecentFileSelection7.Name = "MenuRecentFileSelection7"
        Me.MenuRecentFileSelection7.Size = New System.Drawing.Size(226, 22)
        Me.MenuRecentFileSelection7.Tag = ""
        Me.MenuRecentFileSelection7.Text = "Recent file selection 7"
        '
        'MenuRecentFileSelection8
        '
        Me.MenuRecentFileSelection8.Name = "MenuRecentFileSelection8"
        Me.MenuRecentFileSelection8.Size = New System.Drawing.Size(226, 22)
        Me.MenuRecentFileSelection8.Tag = ""
        Me.MenuRecentFileSelection8.Text = "Recent file selection 8"
        '
        'MenuRecentFileSelection9
        '
        Me.MenuRecentFileSelection9.Name = "MenuRecentFileSelection9"
        Me.MenuRecentFileSelection9.Size = New System.Drawing.Size(226, 22)
        Me.MenuRecentFileSelection9.Tag = ""
        Me.MenuRecentFileSelection9.Text = "Recent file selection 9"
        '
        'MenuRecentFileSelection10
        '
        Me.MenuRecentFileSelection10.Name = "MenuRecentFileSelection10"
        Me.MenuRecentFileSelection10.Size = New System.Drawing.Size(226, 22)
        Me.MenuRecentFileSelection10.Tag = ""
        Me.MenuRecentFileSelection10.Text = "Recent file selection 10"
        '
        'MenuRecentFileSelection11
        '
        Me.MenuRecentFileSelection11.Name = "MenuRecentFileSelection11"
        Me.MenuRecentFileSelection11.Size = New System.Drawing.Size(226, 22)
        Me.MenuRecentFileSelection11.Tag = ""
        Me.MenuRecentFileSelection11.Text = "Recent file selection 11"
        '
        'MenuRecentFileSelection12
        '
        Me.MenuRecentFileSelection12.Name = "MenuRecentFileSelection12"
        Me.MenuRecentFileSelection12.Size = New System.Drawing.Size(226, 22)
        Me.MenuRecentFileSelection12.Tag = ""
        Me.MenuRecentFileSelection12.Text = "Recent file selection 12"
        '
        'MenuRecentFileSelection13
        '
        Me.MenuRecentFileSelection13.Name = "MenuRecentFileSelection13"
        Me.MenuRecentFileSelection13.Size = New System.Drawing.Size(226, 22)
        Me.MenuRecentFileSelection13.Tag = ""
        Me.MenuRecentFileSelection13.Text = "Recent file selection 13"
        '
        'MenuRecentFileSelection14
        '
        Me.MenuRecentFileSelection14.Name = "MenuRecentFileSelection14"
        Me.MenuRecentFileSelection14.Size = New System.Drawing.Size(226, 22)
        Me.MenuRecentFileSelection14.Tag = ""
        Me.MenuRecentFileSelection14.Text = "Recent file selection 14"
        '
        'MenuRecentFileSelection15
        '
        Me.MenuRecentFileSelection15.Name = "MenuRecentFileSelection15"
        Me.MenuRecentFileSelection15.Size = New System.Drawing.Size(226, 22)
        Me.MenuRecentFileSelection15.Tag = ""
        Me.MenuRecentFileSelection15.Text = "Recent file selection 15"
        '
        'MenuRecentFileSelection16
        '
        Me.MenuRecentFileSelection16.Name = "MenuRecentFileSelection16"
        Me.MenuRecentFileSelection16.Size = New System.Drawing.Size(226, 22)
        Me.MenuRecentFileSelection16.Tag = ""
        Me.MenuRecentFileSelection16.Text = "Recent file selection 16"
        '
        'MenuRecentFileSelection17
        '
        Me.MenuRecentFileSelection17.Name = "MenuRecentFileSelection17"
        Me.MenuRecentFileSelection17.Size = New System.Drawing.Size(226, 22)
        Me.MenuRecentFileSelection17.Tag = ""
        Me.MenuRecentFileSelection17.Text = "Recent file selection 17"
        '
        'MenuRecentFileSelection18
        '
        Me.MenuRecentFileSelection18.Name = "MenuRecentFileSelection18"
        Me.MenuRecentFileSelection18.Size = New System.Drawing.Size(226, 22)
        Me.MenuRecentFileSelection18.Tag = ""
        Me.MenuRecentFileSelection18.Text = "Recent file selection 18"
        '
        'MenuRecentFileSelection19
        '
        Me.MenuRecentFileSelection19.Name = "MenuRecentFileSelection19"
        Me.MenuRecentFileSelection19.Size = New System.Drawing.Size(226, 22)
        Me.MenuRecentFileSelection19.Tag = ""
        Me.MenuRecentFileSelection19.Text = "Recent file selection 19"
        '
        'MenuRecentFileSelection20
        '
        Me.MenuRecentFileSelection20.Name = "MenuRecentFileSelection20"
        Me.MenuRecentFileSelection20.Size = New System.Drawing.Size(226, 22)
        Me.MenuRecentFileSelection20.Tag = ""
        Me.MenuRecentFileSelection20.Text = "Recent file selection 20"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(223, 6)
        '
        'MenuClearAllRecentFileSelections
        '
        Me.MenuClearAllRecentFileSelections.Name = "MenuClearAllRecentFileSelections"
        Me.MenuClearAllRecentFileSelections.Size = New System.Drawing.Size(226, 22)
        Me.MenuClearAllRecentFileSelections.Text = "Clear all recent file selections"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(181, 6)
        '
        'MenuExit
        '
        Me.MenuExit.Image = CType(resources.GetObject("MenuExit.Image"), System.Drawing.Image)
        Me.MenuExit.Name = "MenuExit"
        Me.MenuExit.Size = New System.Drawing.Size(184, 22)
        Me.MenuExit.Text = "Exit"
        '
        'MenuAction
        '
        Me.MenuAction.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuJoinROMFiles, Me.MenuSeparateROMFiles, Me.MenuAddROMFilesInZIPFile, Me.MenuExecuteExternalCommand, Me.ToolStripSeparator7, Me.MenuAction12, Me.MenuAction23, Me.MenuAction123})
        Me.MenuAction.Name = "MenuAction"
        Me.MenuAction.Size = New System.Drawing.Size(54, 20)
        Me.MenuAction.Text = "Action"
        '
        'MenuJoinROMFiles
        '
        Me.MenuJoinROMFiles.Image = CType(resources.GetObject("MenuJoinROMFiles.Image"), System.Drawing.Image)
        Me.MenuJoinROMFiles.Name = "MenuJoinROMFiles"
        Me.MenuJoinROMFiles.Size = New System.Drawing.Size(475, 22)
        Me.MenuJoinROMFiles.Text = "Join ROM files"
        '
        'MenuSeparateROMFiles
        '
        Me.MenuSeparateROMFiles.Image = CType(resources.GetObject("MenuSeparateROMFiles.Image"), System.Drawing.Image)
        Me.MenuSeparateROMFiles.Name = "MenuSeparateROMFiles"
        Me.MenuSeparateROMFiles.Size = New System.Drawing.Size(475, 22)
        Me.MenuSeparateROMFiles.Text = "Separate ROM files"
        '
        'MenuAddROMFilesInZIPFile
        '
        Me.MenuAddROMFilesInZIPFile.Image = CType(resources.GetObject("MenuAddROMFilesInZIPFile.Image"), System.Drawing.Image)
        Me.MenuAddROMFilesInZIPFile.Name = "MenuAddROMFilesInZIPFile"
        Me.MenuAddROMFilesInZIPFile.Size = New System.Drawing.Size(475, 22)
        Me.MenuAddROMFilesInZIPFile.Text = "Add ROM files in ZIP file"
        '
        'MenuExecuteExternalCommand
        '
        Me.MenuExecuteExternalCommand.Enabled = False
        Me.MenuExecuteExternalCommand.Image = CType(resources.GetObject("MenuExecuteExternalCommand.Image"), System.Drawing.Image)
        Me.MenuExecuteExternalCommand.Name = "MenuExecuteExternalCommand"
        Me.MenuExecuteExternalCommand.Size = New System.Drawing.Size(475, 22)
        Me.MenuExecuteExternalCommand.Text = "Execute external command"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(472, 6)
        '
        'MenuAction12
        '
        Me.MenuAction12.Enabled = False
        Me.MenuAction12.Image = CType(resources.GetObject("MenuAction12.Image"), System.Drawing.Image)
        Me.MenuAction12.Name = "MenuAction12"
        Me.MenuAction12.Size = New System.Drawing.Size(475, 22)
        Me.MenuAction12.Text = "Separate ROM files and add ROM files in ZIP file"
        '
        'MenuAction23
        '
        Me.MenuAction23.Enabled = False
        Me.MenuAction23.Image = CType(resources.GetObject("MenuAction23.Image"), System.Drawing.Image)
        Me.MenuAction23.Name = "MenuAction23"
        Me.MenuAction23.Size = New System.Drawing.Size(475, 22)
        Me.MenuAction23.Text = "Add ROM files in ZIP file and execute external command"
        '
        'MenuAction123
        '
        Me.MenuAction123.Enabled = False
        Me.MenuAction123.Image = CType(resources.GetObject("MenuAction123.Image"), System.Drawing.Image)
        Me.MenuAction123.Name = "MenuAction123"
        Me.MenuAction123.Size = New System.Drawing.Size(475, 22)
        Me.MenuAction123.Text = "Separate ROM files, add ROM files in ZIP file and execute external command"
        '
        'MenuSettings
        '
        Me.MenuSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuLanguage, Me.MenuAlwaysOnTop, Me.MenuShowTooltips, Me.MenuShowButtonInformation, Me.MenuIncludeColorsInTMFSFiles, Me.ToolStripSeparator4, Me.MenuAskBeforeOverwritingROMFiles, Me.MenuAskBeforeOverwritingUnifiedROMFile, Me.MenuAskBeforeOverwritingZIPFile, Me.MenuAskBeforeOverwritingFileSelectionsFiles, Me.ToolStripSeparator3, Me.MenuLoadSettingsAtStartup, Me.MenuLoadMostRecentFileSelectionsFileAtStartup, Me.MenuShowTipsAndTricksAtStartup, Me.ToolStripSeparator1, Me.MenuJoinButtons12, Me.MenuJoinButtons23, Me.MenuJoinButtons123, Me.ToolStripSeparator6, Me.MenuOpenSettings, Me.MenuSaveSettings, Me.MenuLoadSettings, Me.MenuLoadDefaultSettings})
        Me.MenuSettings.Name = "MenuSettings"
        Me.MenuSettings.Size = New System.Drawing.Size(61, 20)
        Me.MenuSettings.Text = "Settings"
        '
        'MenuLanguage
        '
        Me.MenuLanguage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuGreek, Me.MenuEnglish, Me.MenuCustomLanguage, Me.ToolStripSeparator8, Me.MenuAddCustomLanguage, Me.MenuRemoveCustomLanguage})
        Me.MenuLanguage.Image = CType(resources.GetObject("MenuLanguage.Image"), System.Drawing.Image)
        Me.MenuLanguage.Name = "MenuLanguage"
        Me.MenuLanguage.Size = New System.Drawing.Size(441, 22)
        Me.MenuLanguage.Text = "Language"
        '
        'MenuGreek
        '
        Me.MenuGreek.Image = CType(resources.GetObject("MenuGreek.Image"), System.Drawing.Image)
        Me.MenuGreek.Name = "MenuGreek"
        Me.MenuGreek.Size = New System.Drawing.Size(212, 22)
        Me.MenuGreek.Text = "Greek"
        '
        'MenuEnglish
        '
        Me.MenuEnglish.Checked = True
        Me.MenuEnglish.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MenuEnglish.Image = CType(resources.GetObject("MenuEnglish.Image"), System.Drawing.Image)
        Me.MenuEnglish.Name = "MenuEnglish"
        Me.MenuEnglish.Size = New System.Drawing.Size(212, 22)
        Me.MenuEnglish.Text = "English"
        '
        'MenuCustomLanguage
        '
        Me.MenuCustomLanguage.Name = "MenuCustomLanguage"
        Me.MenuCustomLanguage.Size = New System.Drawing.Size(212, 22)
        Me.MenuCustomLanguage.Text = "Custom language"
        Me.MenuCustomLanguage.Visible = False
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(209, 6)
        '
        'MenuAddCustomLanguage
        '
        Me.MenuAddCustomLanguage.Image = CType(resources.GetObject("MenuAddCustomLanguage.Image"), System.Drawing.Image)
        Me.MenuAddCustomLanguage.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MenuAddCustomLanguage.Name = "MenuAddCustomLanguage"
        Me.MenuAddCustomLanguage.Size = New System.Drawing.Size(212, 22)
        Me.MenuAddCustomLanguage.Text = "Add custom language"
        '
        'MenuRemoveCustomLanguage
        '
        Me.MenuRemoveCustomLanguage.Image = CType(resources.GetObject("MenuRemoveCustomLanguage.Image"), System.Drawing.Image)
        Me.MenuRemoveCustomLanguage.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MenuRemoveCustomLanguage.Name = "MenuRemoveCustomLanguage"
        Me.MenuRemoveCustomLanguage.Size = New System.Drawing.Size(212, 22)
        Me.MenuRemoveCustomLanguage.Text = "Remove custom language"
        Me.MenuRemoveCustomLanguage.Visible = False
        '
        'MenuAlwaysOnTop
        '
        Me.MenuAlwaysOnTop.Image = CType(resources.GetObject("MenuAlwaysOnTop.Image"), System.Drawing.Image)
        Me.MenuAlwaysOnTop.Name = "MenuAlwaysOnTop"
        Me.MenuAlwaysOnTop.Size = New System.Drawing.Size(441, 22)
        Me.MenuAlwaysOnTop.Text = "Always on top"
        '
        'MenuShowTooltips
        '
        Me.MenuShowTooltips.Checked = True
        Me.MenuShowTooltips.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MenuShowTooltips.Image = CType(resources.GetObject("MenuShowTooltips.Image"), System.Drawing.Image)
        Me.MenuShowTooltips.Name = "MenuShowTooltips"
        Me.MenuShowTooltips.Size = New System.Drawing.Size(441, 22)
        Me.MenuShowTooltips.Text = "Show tooltips"
        '
        'MenuShowButtonInformation
        '
        Me.MenuShowButtonInformation.Checked = True
        Me.MenuShowButtonInformation.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MenuShowButtonInformation.Image = CType(resources.GetObject("MenuShowButtonInformation.Image"), System.Drawing.Image)
        Me.MenuShowButtonInformation.Name = "MenuShowButtonInformation"
        Me.MenuShowButtonInformation.Size = New System.Drawing.Size(441, 22)
        Me.MenuShowButtonInformation.Text = "Show button information"
        '
        'MenuIncludeColorsInTMFSFiles
        '
        Me.MenuIncludeColorsInTMFSFiles.Checked = True
        Me.MenuIncludeColorsInTMFSFiles.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MenuIncludeColorsInTMFSFiles.Image = CType(resources.GetObject("MenuIncludeColorsInTMFSFiles.Image"), System.Drawing.Image)
        Me.MenuIncludeColorsInTMFSFiles.Name = "MenuIncludeColorsInTMFSFiles"
        Me.MenuIncludeColorsInTMFSFiles.Size = New System.Drawing.Size(441, 22)
        Me.MenuIncludeColorsInTMFSFiles.Text = "Include colors in file selections files"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(438, 6)
        '
        'MenuAskBeforeOverwritingROMFiles
        '
        Me.MenuAskBeforeOverwritingROMFiles.Checked = True
        Me.MenuAskBeforeOverwritingROMFiles.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MenuAskBeforeOverwritingROMFiles.Image = CType(resources.GetObject("MenuAskBeforeOverwritingROMFiles.Image"), System.Drawing.Image)
        Me.MenuAskBeforeOverwritingROMFiles.Name = "MenuAskBeforeOverwritingROMFiles"
        Me.MenuAskBeforeOverwritingROMFiles.Size = New System.Drawing.Size(441, 22)
        Me.MenuAskBeforeOverwritingROMFiles.Text = "Ask before overwriting ROM files"
        '
        'MenuAskBeforeOverwritingUnifiedROMFile
        '
        Me.MenuAskBeforeOverwritingUnifiedROMFile.Checked = True
        Me.MenuAskBeforeOverwritingUnifiedROMFile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MenuAskBeforeOverwritingUnifiedROMFile.Image = CType(resources.GetObject("MenuAskBeforeOverwritingUnifiedROMFile.Image"), System.Drawing.Image)
        Me.MenuAskBeforeOverwritingUnifiedROMFile.Name = "MenuAskBeforeOverwritingUnifiedROMFile"
        Me.MenuAskBeforeOverwritingUnifiedROMFile.Size = New System.Drawing.Size(441, 22)
        Me.MenuAskBeforeOverwritingUnifiedROMFile.Text = "Ask before overwriting unified ROM files"
        '
        'MenuAskBeforeOverwritingZIPFile
        '
        Me.MenuAskBeforeOverwritingZIPFile.Checked = True
        Me.MenuAskBeforeOverwritingZIPFile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MenuAskBeforeOverwritingZIPFile.Image = CType(resources.GetObject("MenuAskBeforeOverwritingZIPFile.Image"), System.Drawing.Image)
        Me.MenuAskBeforeOverwritingZIPFile.Name = "MenuAskBeforeOverwritingZIPFile"
        Me.MenuAskBeforeOverwritingZIPFile.Size = New System.Drawing.Size(441, 22)
        Me.MenuAskBeforeOverwritingZIPFile.Text = "Ask before overwriting ZIP files"
        '
        'MenuAskBeforeOverwritingFileSelectionsFiles
        '
        Me.MenuAskBeforeOverwritingFileSelectionsFiles.Checked = True
        Me.MenuAskBeforeOverwritingFileSelectionsFiles.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MenuAskBeforeOverwritingFileSelectionsFiles.Image = CType(resources.GetObject("MenuAskBeforeOverwritingFileSelectionsFiles.Image"), System.Drawing.Image)
        Me.MenuAskBeforeOverwritingFileSelectionsFiles.Name = "MenuAskBeforeOverwritingFileSelectionsFiles"
        Me.MenuAskBeforeOverwritingFileSelectionsFiles.Size = New System.Drawing.Size(441, 22)
        Me.MenuAskBeforeOverwritingFileSelectionsFiles.Text = "Ask before overwriting file selections files"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(438, 6)
        '
        'MenuLoadSettingsAtStartup
        '
        Me.MenuLoadSettingsAtStartup.Checked = True
        Me.MenuLoadSettingsAtStartup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MenuLoadSettingsAtStartup.Image = CType(resources.GetObject("MenuLoadSettingsAtStartup.Image"), System.Drawing.Image)
        Me.MenuLoadSettingsAtStartup.Name = "MenuLoadSettingsAtStartup"
        Me.MenuLoadSettingsAtStartup.Size = New System.Drawing.Size(441, 22)
        Me.MenuLoadSettingsAtStartup.Text = "Load settings at startup"
        '
        'MenuLoadMostRecentFileSelectionsFileAtStartup
        '
        Me.MenuLoadMostRecentFileSelectionsFileAtStartup.Checked = True
        Me.MenuLoadMostRecentFileSelectionsFileAtStartup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MenuLoadMostRecentFileSelectionsFileAtStartup.Image = CType(resources.GetObject("MenuLoadMostRecentFileSelectionsFileAtStartup.Image"), System.Drawing.Image)
        Me.MenuLoadMostRecentFileSelectionsFileAtStartup.Name = "MenuLoadMostRecentFileSelectionsFileAtStartup"
        Me.MenuLoadMostRecentFileSelectionsFileAtStartup.Size = New System.Drawing.Size(441, 22)
        Me.MenuLoadMostRecentFileSelectionsFileAtStartup.Text = "Load most recent file selections file at startup"
        '
        'MenuShowTipsAndTricksAtStartup
        '
        Me.MenuShowTipsAndTricksAtStartup.Checked = True
        Me.MenuShowTipsAndTricksAtStartup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MenuShowTipsAndTricksAtStartup.Image = CType(resources.GetObject("MenuShowTipsAndTricksAtStartup.Image"), System.Drawing.Image)
        Me.MenuShowTipsAndTricksAtStartup.Name = "MenuShowTipsAndTricksAtStartup"
        Me.MenuShowTipsAndTricksAtStartup.Size = New System.Drawing.Size(441, 22)
        Me.MenuShowTipsAndTricksAtStartup.Text = "Show tips and tricks at startup"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(438, 6)
        '
        'MenuJoinButtons12
        '
        Me.MenuJoinButtons12.Image = CType(resources.GetObject("MenuJoinButtons12.Image"), System.Drawing.Image)
        Me.MenuJoinButtons12.Name = "MenuJoinButtons12"
        Me.MenuJoinButtons12.Size = New System.Drawing.Size(441, 22)
        Me.MenuJoinButtons12.Text = "Join buttons ""Separate ROM files"" and ""Add ROMs in ZIP file"""
        '
        'MenuJoinButtons23
        '
        Me.MenuJoinButtons23.Image = CType(resources.GetObject("MenuJoinButtons23.Image"), System.Drawing.Image)
        Me.MenuJoinButtons23.Name = "MenuJoinButtons23"
        Me.MenuJoinButtons23.Size = New System.Drawing.Size(441, 22)
        Me.MenuJoinButtons23.Text = "Join buttons ""Add ROMs in ZIP file"" and ""Execute external command"""
        '
        'MenuJoinButtons123
        '
        Me.MenuJoinButtons123.Image = CType(resources.GetObject("MenuJoinButtons123.Image"), System.Drawing.Image)
        Me.MenuJoinButtons123.Name = "MenuJoinButtons123"
        Me.MenuJoinButtons123.Size = New System.Drawing.Size(441, 22)
        Me.MenuJoinButtons123.Text = "Join all three above buttons"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(438, 6)
        '
        'MenuOpenSettings
        '
        Me.MenuOpenSettings.Image = CType(resources.GetObject("MenuOpenSettings.Image"), System.Drawing.Image)
        Me.MenuOpenSettings.Name = "MenuOpenSettings"
        Me.MenuOpenSettings.Size = New System.Drawing.Size(441, 22)
        Me.MenuOpenSettings.Text = "Open settings file with Notepad"
        '
        'MenuSaveSettings
        '
        Me.MenuSaveSettings.Image = CType(resources.GetObject("MenuSaveSettings.Image"), System.Drawing.Image)
        Me.MenuSaveSettings.Name = "MenuSaveSettings"
        Me.MenuSaveSettings.Size = New System.Drawing.Size(441, 22)
        Me.MenuSaveSettings.Text = "Save settings"
        '
        'MenuLoadSettings
        '
        Me.MenuLoadSettings.Image = CType(resources.GetObject("MenuLoadSettings.Image"), System.Drawing.Image)
        Me.MenuLoadSettings.Name = "MenuLoadSettings"
        Me.MenuLoadSettings.Size = New System.Drawing.Size(441, 22)
        Me.MenuLoadSettings.Text = "Load settings"
        '
        'MenuLoadDefaultSettings
        '
        Me.MenuLoadDefaultSettings.Image = CType(resources.GetObject("MenuLoadDefaultSettings.Image"), System.Drawing.Image)
        Me.MenuLoadDefaultSettings.Name = "MenuLoadDefaultSettings"
        Me.MenuLoadDefaultSettings.Size = New System.Drawing.Size(441, 22)
        Me.MenuLoadDefaultSettings.Text = "Load default settings"
        '
        'MenuHelpMain
        '
        Me.MenuHelpMain.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuHelp, Me.MenuWhatsNew, Me.MenuTipsAndTricks, Me.MenuAbout})
        Me.MenuHelpMain.Name = "MenuHelpMain"
        Me.MenuHelpMain.Size = New System.Drawing.Size(44, 20)
        Me.MenuHelpMain.Text = "Help"
        '
        'MenuHelp
        '
        Me.MenuHelp.Image = CType(resources.GetObject("MenuHelp.Image"), System.Drawing.Image)
        Me.MenuHelp.Name = "MenuHelp"
        Me.MenuHelp.Size = New System.Drawing.Size(161, 22)
        Me.MenuHelp.Text = "Help"
        '
        'MenuWhatsNew
        '
        Me.MenuWhatsNew.Image = CType(resources.GetObject("MenuWhatsNew.Image"), System.Drawing.Image)
        Me.MenuWhatsNew.Name = "MenuWhatsNew"
        Me.MenuWhatsNew.Size = New System.Drawing.Size(161, 22)
        Me.MenuWhatsNew.Text = "What's new"
        '
        'MenuTipsAndTricks
        '
        Me.MenuTipsAndTricks.Image = CType(resources.GetObject("MenuTipsAndTricks.Image"), System.Drawing.Image)
        Me.MenuTipsAndTricks.Name = "MenuTipsAndTricks"
        Me.MenuTipsAndTricks.Size = New System.Drawing.Size(161, 22)
        Me.MenuTipsAndTricks.Text = "Tips and tricks"
        '
        'MenuAbout
        '
        Me.MenuAbout.Image = CType(resources.GetObject("MenuAbout.Image"), System.Drawing.Image)
        Me.MenuAbout.Name = "MenuAbout"
        Me.MenuAbout.Size = New System.Drawing.Size(161, 22)
        Me.MenuAbout.Text = "About Tile mixer"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.CheckFileExists = False
        '
        'ButtonRunExternalCommand
        '
        Me.ButtonRunExternalCommand.Enabled = False
        Me.ButtonRunExternalCommand.Image = CType(resources.GetObject("ButtonRunExternalCommand.Image"), System.Drawing.Image)
        Me.ButtonRunExternalCommand.Location = New System.Drawing.Point(179, 829)
        Me.ButtonRunExternalCommand.Name = "ButtonRunExternalCommand"
        Me.ButtonRunExternalCommand.Padding = New System.Windows.Forms.Padding(1, 2, 0, 0)
        Me.ButtonRunExternalCommand.Size = New System.Drawing.Size(59, 46)
        Me.ButtonRunExternalCommand.TabIndex = 10
        Me.ButtonRunExternalCommand.UseVisualStyleBackColor = True
        '
        'GroupBoxExternalCommand
        '
        Me.GroupBoxExternalCommand.Controls.Add(Me.PictureBoxExternalCommandPlus)
        Me.GroupBoxExternalCommand.Controls.Add(Me.PictureBoxExternalCommandMinus)
        Me.GroupBoxExternalCommand.Controls.Add(Me.TextBoxExternalCommand)
        Me.GroupBoxExternalCommand.Controls.Add(Me.LabelExternalCommand2)
        Me.GroupBoxExternalCommand.Controls.Add(Me.LabelExternalCommand)
        Me.GroupBoxExternalCommand.Controls.Add(Me.ButtonExternalCommandFontColor)
        Me.GroupBoxExternalCommand.Controls.Add(Me.ButtonExternalCommandBackColor)
        Me.GroupBoxExternalCommand.Controls.Add(Me.ButtonExternalCommandCMD)
        Me.GroupBoxExternalCommand.Controls.Add(Me.ButtonExternalCommandExplorer)
        Me.GroupBoxExternalCommand.Controls.Add(Me.ButtonExternalCommandRedo)
        Me.GroupBoxExternalCommand.Controls.Add(Me.ButtonExternalCommandUndo)
        Me.GroupBoxExternalCommand.Controls.Add(Me.ButtonExternalCommandClear)
        Me.GroupBoxExternalCommand.Controls.Add(Me.ButtonExternalCommandSelectPath)
        Me.GroupBoxExternalCommand.Controls.Add(Me.CheckBoxExternalCommandLock)
        Me.GroupBoxExternalCommand.Location = New System.Drawing.Point(8, 731)
        Me.GroupBoxExternalCommand.Name = "GroupBoxExternalCommand"
        Me.GroupBoxExternalCommand.Size = New System.Drawing.Size(800, 76)
        Me.GroupBoxExternalCommand.TabIndex = 5
        Me.GroupBoxExternalCommand.TabStop = False
        '
        'PictureBoxExternalCommandPlus
        '
        Me.PictureBoxExternalCommandPlus.Image = CType(resources.GetObject("PictureBoxExternalCommandPlus.Image"), System.Drawing.Image)
        Me.PictureBoxExternalCommandPlus.Location = New System.Drawing.Point(116, 12)
        Me.PictureBoxExternalCommandPlus.Name = "PictureBoxExternalCommandPlus"
        Me.PictureBoxExternalCommandPlus.Size = New System.Drawing.Size(9, 9)
        Me.PictureBoxExternalCommandPlus.TabIndex = 19
        Me.PictureBoxExternalCommandPlus.TabStop = False
        Me.PictureBoxExternalCommandPlus.Visible = False
        '
        'PictureBoxExternalCommandMinus
        '
        Me.PictureBoxExternalCommandMinus.Image = CType(resources.GetObject("PictureBoxExternalCommandMinus.Image"), System.Drawing.Image)
        Me.PictureBoxExternalCommandMinus.Location = New System.Drawing.Point(8, 12)
        Me.PictureBoxExternalCommandMinus.Name = "PictureBoxExternalCommandMinus"
        Me.PictureBoxExternalCommandMinus.Size = New System.Drawing.Size(9, 9)
        Me.PictureBoxExternalCommandMinus.TabIndex = 18
        Me.PictureBoxExternalCommandMinus.TabStop = False
        '
        'TextBoxExternalCommand
        '
        Me.TextBoxExternalCommand.AllowDrop = True
        Me.TextBoxExternalCommand.BackColor = System.Drawing.Color.White
        Me.TextBoxExternalCommand.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxExternalCommand.ForeColor = System.Drawing.Color.Black
        Me.TextBoxExternalCommand.Location = New System.Drawing.Point(17, 52)
        Me.TextBoxExternalCommand.Name = "TextBoxExternalCommand"
        Me.TextBoxExternalCommand.Size = New System.Drawing.Size(766, 13)
        Me.TextBoxExternalCommand.TabIndex = 11
        Me.TextBoxExternalCommand.WordWrap = False
        '
        'LabelExternalCommand2
        '
        Me.LabelExternalCommand2.BackColor = System.Drawing.Color.White
        Me.LabelExternalCommand2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelExternalCommand2.ForeColor = System.Drawing.Color.Black
        Me.LabelExternalCommand2.Location = New System.Drawing.Point(9, 48)
        Me.LabelExternalCommand2.Name = "LabelExternalCommand2"
        Me.LabelExternalCommand2.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.LabelExternalCommand2.Size = New System.Drawing.Size(781, 20)
        Me.LabelExternalCommand2.TabIndex = 10
        Me.LabelExternalCommand2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelExternalCommand
        '
        Me.LabelExternalCommand.AutoSize = True
        Me.LabelExternalCommand.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelExternalCommand.Location = New System.Drawing.Point(20, 10)
        Me.LabelExternalCommand.Name = "LabelExternalCommand"
        Me.LabelExternalCommand.Size = New System.Drawing.Size(94, 13)
        Me.LabelExternalCommand.TabIndex = 0
        Me.LabelExternalCommand.Text = "External command"
        '
        'ButtonExternalCommandFontColor
        '
        Me.ButtonExternalCommandFontColor.Image = CType(resources.GetObject("ButtonExternalCommandFontColor.Image"), System.Drawing.Image)
        Me.ButtonExternalCommandFontColor.Location = New System.Drawing.Point(280, 26)
        Me.ButtonExternalCommandFontColor.Name = "ButtonExternalCommandFontColor"
        Me.ButtonExternalCommandFontColor.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ButtonExternalCommandFontColor.Size = New System.Drawing.Size(36, 23)
        Me.ButtonExternalCommandFontColor.TabIndex = 9
        Me.ButtonExternalCommandFontColor.UseVisualStyleBackColor = True
        '
        'ButtonExternalCommandBackColor
        '
        Me.ButtonExternalCommandBackColor.Image = CType(resources.GetObject("ButtonExternalCommandBackColor.Image"), System.Drawing.Image)
        Me.ButtonExternalCommandBackColor.Location = New System.Drawing.Point(246, 26)
        Me.ButtonExternalCommandBackColor.Name = "ButtonExternalCommandBackColor"
        Me.ButtonExternalCommandBackColor.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ButtonExternalCommandBackColor.Size = New System.Drawing.Size(36, 23)
        Me.ButtonExternalCommandBackColor.TabIndex = 8
        Me.ButtonExternalCommandBackColor.UseVisualStyleBackColor = True
        '
        'ButtonExternalCommandCMD
        '
        Me.ButtonExternalCommandCMD.Enabled = False
        Me.ButtonExternalCommandCMD.Image = CType(resources.GetObject("ButtonExternalCommandCMD.Image"), System.Drawing.Image)
        Me.ButtonExternalCommandCMD.Location = New System.Drawing.Point(212, 26)
        Me.ButtonExternalCommandCMD.Name = "ButtonExternalCommandCMD"
        Me.ButtonExternalCommandCMD.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.ButtonExternalCommandCMD.Size = New System.Drawing.Size(36, 23)
        Me.ButtonExternalCommandCMD.TabIndex = 7
        Me.ButtonExternalCommandCMD.UseVisualStyleBackColor = True
        '
        'ButtonExternalCommandExplorer
        '
        Me.ButtonExternalCommandExplorer.Enabled = False
        Me.ButtonExternalCommandExplorer.Image = CType(resources.GetObject("ButtonExternalCommandExplorer.Image"), System.Drawing.Image)
        Me.ButtonExternalCommandExplorer.Location = New System.Drawing.Point(178, 26)
        Me.ButtonExternalCommandExplorer.Name = "ButtonExternalCommandExplorer"
        Me.ButtonExternalCommandExplorer.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.ButtonExternalCommandExplorer.Size = New System.Drawing.Size(36, 23)
        Me.ButtonExternalCommandExplorer.TabIndex = 6
        Me.ButtonExternalCommandExplorer.UseVisualStyleBackColor = True
        '
        'ButtonExternalCommandRedo
        '
        Me.ButtonExternalCommandRedo.Enabled = False
        Me.ButtonExternalCommandRedo.Image = CType(resources.GetObject("ButtonExternalCommandRedo.Image"), System.Drawing.Image)
        Me.ButtonExternalCommandRedo.Location = New System.Drawing.Point(144, 26)
        Me.ButtonExternalCommandRedo.Name = "ButtonExternalCommandRedo"
        Me.ButtonExternalCommandRedo.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ButtonExternalCommandRedo.Size = New System.Drawing.Size(36, 23)
        Me.ButtonExternalCommandRedo.TabIndex = 5
        Me.ButtonExternalCommandRedo.UseVisualStyleBackColor = True
        '
        'ButtonExternalCommandUndo
        '
        Me.ButtonExternalCommandUndo.Enabled = False
        Me.ButtonExternalCommandUndo.Image = CType(resources.GetObject("ButtonExternalCommandUndo.Image"), System.Drawing.Image)
        Me.ButtonExternalCommandUndo.Location = New System.Drawing.Point(110, 26)
        Me.ButtonExternalCommandUndo.Name = "ButtonExternalCommandUndo"
        Me.ButtonExternalCommandUndo.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ButtonExternalCommandUndo.Size = New System.Drawing.Size(36, 23)
        Me.ButtonExternalCommandUndo.TabIndex = 4
        Me.ButtonExternalCommandUndo.UseVisualStyleBackColor = True
        '
        'ButtonExternalCommandClear
        '
        Me.ButtonExternalCommandClear.Enabled = False
        Me.ButtonExternalCommandClear.Image = CType(resources.GetObject("ButtonExternalCommandClear.Image"), System.Drawing.Image)
        Me.ButtonExternalCommandClear.Location = New System.Drawing.Point(76, 26)
        Me.ButtonExternalCommandClear.Name = "ButtonExternalCommandClear"
        Me.ButtonExternalCommandClear.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ButtonExternalCommandClear.Size = New System.Drawing.Size(36, 23)
        Me.ButtonExternalCommandClear.TabIndex = 3
        Me.ButtonExternalCommandClear.UseVisualStyleBackColor = True
        '
        'ButtonExternalCommandSelectPath
        '
        Me.ButtonExternalCommandSelectPath.Image = CType(resources.GetObject("ButtonExternalCommandSelectPath.Image"), System.Drawing.Image)
        Me.ButtonExternalCommandSelectPath.Location = New System.Drawing.Point(42, 26)
        Me.ButtonExternalCommandSelectPath.Name = "ButtonExternalCommandSelectPath"
        Me.ButtonExternalCommandSelectPath.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.ButtonExternalCommandSelectPath.Size = New System.Drawing.Size(36, 23)
        Me.ButtonExternalCommandSelectPath.TabIndex = 2
        Me.ButtonExternalCommandSelectPath.UseVisualStyleBackColor = True
        '
        'CheckBoxExternalCommandLock
        '
        Me.CheckBoxExternalCommandLock.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBoxExternalCommandLock.Image = CType(resources.GetObject("CheckBoxExternalCommandLock.Image"), System.Drawing.Image)
        Me.CheckBoxExternalCommandLock.Location = New System.Drawing.Point(8, 26)
        Me.CheckBoxExternalCommandLock.Name = "CheckBoxExternalCommandLock"
        Me.CheckBoxExternalCommandLock.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.CheckBoxExternalCommandLock.Size = New System.Drawing.Size(36, 23)
        Me.CheckBoxExternalCommandLock.TabIndex = 1
        Me.CheckBoxExternalCommandLock.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 220
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AllowMerge = False
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ControlInformation})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 881)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(816, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.Stretch = False
        Me.StatusStrip1.TabIndex = 21
        '
        'ControlInformation
        '
        Me.ControlInformation.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ControlInformation.Margin = New System.Windows.Forms.Padding(7, 3, 0, 2)
        Me.ControlInformation.Name = "ControlInformation"
        Me.ControlInformation.Size = New System.Drawing.Size(794, 17)
        Me.ControlInformation.Spring = True
        Me.ControlInformation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        '
        'Timer2
        '
        Me.Timer2.Interval = 160
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.OverwritePrompt = False
        '
        'ButtonTipsAndTricks
        '
        Me.ButtonTipsAndTricks.Image = CType(resources.GetObject("ButtonTipsAndTricks.Image"), System.Drawing.Image)
        Me.ButtonTipsAndTricks.Location = New System.Drawing.Point(521, 829)
        Me.ButtonTipsAndTricks.Name = "ButtonTipsAndTricks"
        Me.ButtonTipsAndTricks.Padding = New System.Windows.Forms.Padding(1, 0, 0, 1)
        Me.ButtonTipsAndTricks.Size = New System.Drawing.Size(59, 46)
        Me.ButtonTipsAndTricks.TabIndex = 16
        Me.ButtonTipsAndTricks.UseVisualStyleBackColor = True
        '
        'ButtonWhatsNew
        '
        Me.ButtonWhatsNew.Image = CType(resources.GetObject("ButtonWhatsNew.Image"), System.Drawing.Image)
        Me.ButtonWhatsNew.Location = New System.Drawing.Point(464, 829)
        Me.ButtonWhatsNew.Name = "ButtonWhatsNew"
        Me.ButtonWhatsNew.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ButtonWhatsNew.Size = New System.Drawing.Size(59, 46)
        Me.ButtonWhatsNew.TabIndex = 15
        Me.ButtonWhatsNew.UseVisualStyleBackColor = True
        '
        'GroupBoxSettings
        '
        Me.GroupBoxSettings.Controls.Add(Me.LabelJoinButtons123)
        Me.GroupBoxSettings.Controls.Add(Me.CheckBoxJoinButtons123)
        Me.GroupBoxSettings.Controls.Add(Me.LabelJoinButtons23)
        Me.GroupBoxSettings.Controls.Add(Me.CheckBoxJoinButtons23)
        Me.GroupBoxSettings.Controls.Add(Me.LabelJoinButtons12)
        Me.GroupBoxSettings.Controls.Add(Me.CheckBoxJoinButtons12)
        Me.GroupBoxSettings.Controls.Add(Me.LabelAskBeforeOverwritingFileSelectionsFiles)
        Me.GroupBoxSettings.Controls.Add(Me.CheckBoxAskBeforeOverwritingFileSelectionsFiles)
        Me.GroupBoxSettings.Controls.Add(Me.LabelAskBeforeOverwritingZIPFile)
        Me.GroupBoxSettings.Controls.Add(Me.CheckBoxAskBeforeOverwritingZIPFile)
        Me.GroupBoxSettings.Controls.Add(Me.LabelAskBeforeOverwritingUnifiedROMFile)
        Me.GroupBoxSettings.Controls.Add(Me.CheckBoxAskBeforeOverwritingUnifiedROMFile)
        Me.GroupBoxSettings.Controls.Add(Me.LabelAskBeforeOverwritingROMFiles)
        Me.GroupBoxSettings.Controls.Add(Me.CheckBoxAskBeforeOverwritingROMFiles)
        Me.GroupBoxSettings.Controls.Add(Me.LabelShowTipsAndTricksAtStartup)
        Me.GroupBoxSettings.Controls.Add(Me.CheckBoxShowTipsAndTricksAtStartup)
        Me.GroupBoxSettings.Controls.Add(Me.LabelLoadMostRecentFileSelectionsFileAtStartup)
        Me.GroupBoxSettings.Controls.Add(Me.CheckBoxLoadMostRecentFileSelectionsFileAtStartup)
        Me.GroupBoxSettings.Controls.Add(Me.LabelLoadSettingsAtStartup)
        Me.GroupBoxSettings.Controls.Add(Me.CheckBoxLoadSettingsAtStartup)
        Me.GroupBoxSettings.Controls.Add(Me.LabelIncludeColorsInTMFSFiles)
        Me.GroupBoxSettings.Controls.Add(Me.CheckBoxIncludeColorsInTMFSFiles)
        Me.GroupBoxSettings.Controls.Add(Me.LabelShowButtonInformation)
        Me.GroupBoxSettings.Controls.Add(Me.CheckBoxShowButtonInformation)
        Me.GroupBoxSettings.Controls.Add(Me.LabelShowTooltips)
        Me.GroupBoxSettings.Controls.Add(Me.CheckBoxShowTooltips)
        Me.GroupBoxSettings.Controls.Add(Me.LabelAlwaysOnTop)
        Me.GroupBoxSettings.Controls.Add(Me.CheckBoxAlwaysOnTop)
        Me.GroupBoxSettings.Controls.Add(Me.PictureBoxSettingsPlus)
        Me.GroupBoxSettings.Controls.Add(Me.PictureBoxSettingsMinus)
        Me.GroupBoxSettings.Controls.Add(Me.LabelSettings)
        Me.GroupBoxSettings.Location = New System.Drawing.Point(8, 266)
        Me.GroupBoxSettings.Name = "GroupBoxSettings"
        Me.GroupBoxSettings.Size = New System.Drawing.Size(800, 194)
        Me.GroupBoxSettings.TabIndex = 22
        Me.GroupBoxSettings.TabStop = False
        '
        'LabelJoinButtons123
        '
        Me.LabelJoinButtons123.BackColor = System.Drawing.SystemColors.Control
        Me.LabelJoinButtons123.Location = New System.Drawing.Point(447, 169)
        Me.LabelJoinButtons123.Name = "LabelJoinButtons123"
        Me.LabelJoinButtons123.Size = New System.Drawing.Size(353, 13)
        Me.LabelJoinButtons123.TabIndex = 28
        Me.LabelJoinButtons123.Text = "Join all three above buttons"
        '
        'CheckBoxJoinButtons123
        '
        Me.CheckBoxJoinButtons123.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBoxJoinButtons123.Image = CType(resources.GetObject("CheckBoxJoinButtons123.Image"), System.Drawing.Image)
        Me.CheckBoxJoinButtons123.Location = New System.Drawing.Point(405, 164)
        Me.CheckBoxJoinButtons123.Name = "CheckBoxJoinButtons123"
        Me.CheckBoxJoinButtons123.Size = New System.Drawing.Size(36, 23)
        Me.CheckBoxJoinButtons123.TabIndex = 27
        Me.CheckBoxJoinButtons123.UseVisualStyleBackColor = True
        '
        'LabelJoinButtons23
        '
        Me.LabelJoinButtons23.BackColor = System.Drawing.SystemColors.Control
        Me.LabelJoinButtons23.Location = New System.Drawing.Point(447, 146)
        Me.LabelJoinButtons23.Name = "LabelJoinButtons23"
        Me.LabelJoinButtons23.Size = New System.Drawing.Size(353, 13)
        Me.LabelJoinButtons23.TabIndex = 26
        Me.LabelJoinButtons23.Text = "Join buttons ""Add ROMs in ZIP file"" and ""Execute external command"""
        '
        'CheckBoxJoinButtons23
        '
        Me.CheckBoxJoinButtons23.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBoxJoinButtons23.Image = CType(resources.GetObject("CheckBoxJoinButtons23.Image"), System.Drawing.Image)
        Me.CheckBoxJoinButtons23.Location = New System.Drawing.Point(405, 141)
        Me.CheckBoxJoinButtons23.Name = "CheckBoxJoinButtons23"
        Me.CheckBoxJoinButtons23.Size = New System.Drawing.Size(36, 23)
        Me.CheckBoxJoinButtons23.TabIndex = 25
        Me.CheckBoxJoinButtons23.UseVisualStyleBackColor = True
        '
        'LabelJoinButtons12
        '
        Me.LabelJoinButtons12.BackColor = System.Drawing.SystemColors.Control
        Me.LabelJoinButtons12.Location = New System.Drawing.Point(447, 123)
        Me.LabelJoinButtons12.Name = "LabelJoinButtons12"
        Me.LabelJoinButtons12.Size = New System.Drawing.Size(353, 13)
        Me.LabelJoinButtons12.TabIndex = 24
        Me.LabelJoinButtons12.Text = "Join buttons ""Separate ROM files"" and ""Add ROMs in ZIP file"""
        '
        'CheckBoxJoinButtons12
        '
        Me.CheckBoxJoinButtons12.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBoxJoinButtons12.Image = CType(resources.GetObject("CheckBoxJoinButtons12.Image"), System.Drawing.Image)
        Me.CheckBoxJoinButtons12.Location = New System.Drawing.Point(405, 118)
        Me.CheckBoxJoinButtons12.Name = "CheckBoxJoinButtons12"
        Me.CheckBoxJoinButtons12.Size = New System.Drawing.Size(36, 23)
        Me.CheckBoxJoinButtons12.TabIndex = 23
        Me.CheckBoxJoinButtons12.UseVisualStyleBackColor = True
        '
        'LabelAskBeforeOverwritingFileSelectionsFiles
        '
        Me.LabelAskBeforeOverwritingFileSelectionsFiles.BackColor = System.Drawing.SystemColors.Control
        Me.LabelAskBeforeOverwritingFileSelectionsFiles.Location = New System.Drawing.Point(447, 100)
        Me.LabelAskBeforeOverwritingFileSelectionsFiles.Name = "LabelAskBeforeOverwritingFileSelectionsFiles"
        Me.LabelAskBeforeOverwritingFileSelectionsFiles.Size = New System.Drawing.Size(353, 13)
        Me.LabelAskBeforeOverwritingFileSelectionsFiles.TabIndex = 22
        Me.LabelAskBeforeOverwritingFileSelectionsFiles.Text = "Ask before overwriting file selections files"
        '
        'CheckBoxAskBeforeOverwritingFileSelectionsFiles
        '
        Me.CheckBoxAskBeforeOverwritingFileSelectionsFiles.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBoxAskBeforeOverwritingFileSelectionsFiles.Checked = True
        Me.CheckBoxAskBeforeOverwritingFileSelectionsFiles.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxAskBeforeOverwritingFileSelectionsFiles.Image = CType(resources.GetObject("CheckBoxAskBeforeOverwritingFileSelectionsFiles.Image"), System.Drawing.Image)
        Me.CheckBoxAskBeforeOverwritingFileSelectionsFiles.Location = New System.Drawing.Point(405, 95)
        Me.CheckBoxAskBeforeOverwritingFileSelectionsFiles.Name = "CheckBoxAskBeforeOverwritingFileSelectionsFiles"
        Me.CheckBoxAskBeforeOverwritingFileSelectionsFiles.Size = New System.Drawing.Size(36, 23)
        Me.CheckBoxAskBeforeOverwritingFileSelectionsFiles.TabIndex = 21
        Me.CheckBoxAskBeforeOverwritingFileSelectionsFiles.UseVisualStyleBackColor = True
        '
        'LabelAskBeforeOverwritingZIPFile
        '
        Me.LabelAskBeforeOverwritingZIPFile.BackColor = System.Drawing.SystemColors.Control
        Me.LabelAskBeforeOverwritingZIPFile.Location = New System.Drawing.Point(447, 77)
        Me.LabelAskBeforeOverwritingZIPFile.Name = "LabelAskBeforeOverwritingZIPFile"
        Me.LabelAskBeforeOverwritingZIPFile.Size = New System.Drawing.Size(353, 13)
        Me.LabelAskBeforeOverwritingZIPFile.TabIndex = 20
        Me.LabelAskBeforeOverwritingZIPFile.Text = "Ask before overwriting ZIP files"
        '
        'CheckBoxAskBeforeOverwritingZIPFile
        '
        Me.CheckBoxAskBeforeOverwritingZIPFile.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBoxAskBeforeOverwritingZIPFile.Checked = True
        Me.CheckBoxAskBeforeOverwritingZIPFile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxAskBeforeOverwritingZIPFile.Image = CType(resources.GetObject("CheckBoxAskBeforeOverwritingZIPFile.Image"), System.Drawing.Image)
        Me.CheckBoxAskBeforeOverwritingZIPFile.Location = New System.Drawing.Point(405, 72)
        Me.CheckBoxAskBeforeOverwritingZIPFile.Name = "CheckBoxAskBeforeOverwritingZIPFile"
        Me.CheckBoxAskBeforeOverwritingZIPFile.Size = New System.Drawing.Size(36, 23)
        Me.CheckBoxAskBeforeOverwritingZIPFile.TabIndex = 19
        Me.CheckBoxAskBeforeOverwritingZIPFile.UseVisualStyleBackColor = True
        '
        'LabelAskBeforeOverwritingUnifiedROMFile
        '
        Me.LabelAskBeforeOverwritingUnifiedROMFile.BackColor = System.Drawing.SystemColors.Control
        Me.LabelAskBeforeOverwritingUnifiedROMFile.Location = New System.Drawing.Point(447, 54)
        Me.LabelAskBeforeOverwritingUnifiedROMFile.Name = "LabelAskBeforeOverwritingUnifiedROMFile"
        Me.LabelAskBeforeOverwritingUnifiedROMFile.Size = New System.Drawing.Size(353, 13)
        Me.LabelAskBeforeOverwritingUnifiedROMFile.TabIndex = 18
        Me.LabelAskBeforeOverwritingUnifiedROMFile.Text = "Ask before overwriting unified ROM files"
        '
        'CheckBoxAskBeforeOverwritingUnifiedROMFile
        '
        Me.CheckBoxAskBeforeOverwritingUnifiedROMFile.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBoxAskBeforeOverwritingUnifiedROMFile.Checked = True
        Me.CheckBoxAskBeforeOverwritingUnifiedROMFile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxAskBeforeOverwritingUnifiedROMFile.Image = CType(resources.GetObject("CheckBoxAskBeforeOverwritingUnifiedROMFile.Image"), System.Drawing.Image)
        Me.CheckBoxAskBeforeOverwritingUnifiedROMFile.Location = New System.Drawing.Point(405, 49)
        Me.CheckBoxAskBeforeOverwritingUnifiedROMFile.Name = "CheckBoxAskBeforeOverwritingUnifiedROMFile"
        Me.CheckBoxAskBeforeOverwritingUnifiedROMFile.Size = New System.Drawing.Size(36, 23)
        Me.CheckBoxAskBeforeOverwritingUnifiedROMFile.TabIndex = 17
        Me.CheckBoxAskBeforeOverwritingUnifiedROMFile.UseVisualStyleBackColor = True
        '
        'LabelAskBeforeOverwritingROMFiles
        '
        Me.LabelAskBeforeOverwritingROMFiles.BackColor = System.Drawing.SystemColors.Control
        Me.LabelAskBeforeOverwritingROMFiles.Location = New System.Drawing.Point(447, 31)
        Me.LabelAskBeforeOverwritingROMFiles.Name = "LabelAskBeforeOverwritingROMFiles"
        Me.LabelAskBeforeOverwritingROMFiles.Size = New System.Drawing.Size(353, 13)
        Me.LabelAskBeforeOverwritingROMFiles.TabIndex = 16
        Me.LabelAskBeforeOverwritingROMFiles.Text = "Ask before overwriting ROM files"
        '
        'CheckBoxAskBeforeOverwritingROMFiles
        '
        Me.CheckBoxAskBeforeOverwritingROMFiles.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBoxAskBeforeOverwritingROMFiles.Checked = True
        Me.CheckBoxAskBeforeOverwritingROMFiles.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxAskBeforeOverwritingROMFiles.Image = CType(resources.GetObject("CheckBoxAskBeforeOverwritingROMFiles.Image"), System.Drawing.Image)
        Me.CheckBoxAskBeforeOverwritingROMFiles.Location = New System.Drawing.Point(405, 26)
        Me.CheckBoxAskBeforeOverwritingROMFiles.Name = "CheckBoxAskBeforeOverwritingROMFiles"
        Me.CheckBoxAskBeforeOverwritingROMFiles.Size = New System.Drawing.Size(36, 23)
        Me.CheckBoxAskBeforeOverwritingROMFiles.TabIndex = 15
        Me.CheckBoxAskBeforeOverwritingROMFiles.UseVisualStyleBackColor = True
        '
        'LabelShowTipsAndTricksAtStartup
        '
        Me.LabelShowTipsAndTricksAtStartup.BackColor = System.Drawing.SystemColors.Control
        Me.LabelShowTipsAndTricksAtStartup.Location = New System.Drawing.Point(50, 169)
        Me.LabelShowTipsAndTricksAtStartup.Name = "LabelShowTipsAndTricksAtStartup"
        Me.LabelShowTipsAndTricksAtStartup.Size = New System.Drawing.Size(350, 13)
        Me.LabelShowTipsAndTricksAtStartup.TabIndex = 14
        Me.LabelShowTipsAndTricksAtStartup.Text = "Show tips and tricks at startup"
        '
        'CheckBoxShowTipsAndTricksAtStartup
        '
        Me.CheckBoxShowTipsAndTricksAtStartup.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBoxShowTipsAndTricksAtStartup.Checked = True
        Me.CheckBoxShowTipsAndTricksAtStartup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxShowTipsAndTricksAtStartup.Image = CType(resources.GetObject("CheckBoxShowTipsAndTricksAtStartup.Image"), System.Drawing.Image)
        Me.CheckBoxShowTipsAndTricksAtStartup.Location = New System.Drawing.Point(8, 164)
        Me.CheckBoxShowTipsAndTricksAtStartup.Name = "CheckBoxShowTipsAndTricksAtStartup"
        Me.CheckBoxShowTipsAndTricksAtStartup.Size = New System.Drawing.Size(36, 23)
        Me.CheckBoxShowTipsAndTricksAtStartup.TabIndex = 13
        Me.CheckBoxShowTipsAndTricksAtStartup.UseVisualStyleBackColor = True
        '
        'LabelLoadMostRecentFileSelectionsFileAtStartup
        '
        Me.LabelLoadMostRecentFileSelectionsFileAtStartup.BackColor = System.Drawing.SystemColors.Control
        Me.LabelLoadMostRecentFileSelectionsFileAtStartup.Location = New System.Drawing.Point(50, 146)
        Me.LabelLoadMostRecentFileSelectionsFileAtStartup.Name = "LabelLoadMostRecentFileSelectionsFileAtStartup"
        Me.LabelLoadMostRecentFileSelectionsFileAtStartup.Size = New System.Drawing.Size(350, 13)
        Me.LabelLoadMostRecentFileSelectionsFileAtStartup.TabIndex = 12
        Me.LabelLoadMostRecentFileSelectionsFileAtStartup.Text = "Load most recent file selections file at startup"
        '
        'CheckBoxLoadMostRecentFileSelectionsFileAtStartup
        '
        Me.CheckBoxLoadMostRecentFileSelectionsFileAtStartup.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBoxLoadMostRecentFileSelectionsFileAtStartup.Checked = True
        Me.CheckBoxLoadMostRecentFileSelectionsFileAtStartup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxLoadMostRecentFileSelectionsFileAtStartup.Image = CType(resources.GetObject("CheckBoxLoadMostRecentFileSelectionsFileAtStartup.Image"), System.Drawing.Image)
        Me.CheckBoxLoadMostRecentFileSelectionsFileAtStartup.Location = New System.Drawing.Point(8, 141)
        Me.CheckBoxLoadMostRecentFileSelectionsFileAtStartup.Name = "CheckBoxLoadMostRecentFileSelectionsFileAtStartup"
        Me.CheckBoxLoadMostRecentFileSelectionsFileAtStartup.Size = New System.Drawing.Size(36, 23)
        Me.CheckBoxLoadMostRecentFileSelectionsFileAtStartup.TabIndex = 11
        Me.CheckBoxLoadMostRecentFileSelectionsFileAtStartup.UseVisualStyleBackColor = True
        '
        'LabelLoadSettingsAtStartup
        '
        Me.LabelLoadSettingsAtStartup.BackColor = System.Drawing.SystemColors.Control
        Me.LabelLoadSettingsAtStartup.Location = New System.Drawing.Point(50, 123)
        Me.LabelLoadSettingsAtStartup.Name = "LabelLoadSettingsAtStartup"
        Me.LabelLoadSettingsAtStartup.Size = New System.Drawing.Size(350, 13)
        Me.LabelLoadSettingsAtStartup.TabIndex = 10
        Me.LabelLoadSettingsAtStartup.Text = "Load settings at startup"
        '
        'CheckBoxLoadSettingsAtStartup
        '
        Me.CheckBoxLoadSettingsAtStartup.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBoxLoadSettingsAtStartup.Checked = True
        Me.CheckBoxLoadSettingsAtStartup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxLoadSettingsAtStartup.Image = CType(resources.GetObject("CheckBoxLoadSettingsAtStartup.Image"), System.Drawing.Image)
        Me.CheckBoxLoadSettingsAtStartup.Location = New System.Drawing.Point(8, 118)
        Me.CheckBoxLoadSettingsAtStartup.Name = "CheckBoxLoadSettingsAtStartup"
        Me.CheckBoxLoadSettingsAtStartup.Size = New System.Drawing.Size(36, 23)
        Me.CheckBoxLoadSettingsAtStartup.TabIndex = 9
        Me.CheckBoxLoadSettingsAtStartup.UseVisualStyleBackColor = True
        '
        'LabelIncludeColorsInTMFSFiles
        '
        Me.LabelIncludeColorsInTMFSFiles.BackColor = System.Drawing.SystemColors.Control
        Me.LabelIncludeColorsInTMFSFiles.Location = New System.Drawing.Point(50, 100)
        Me.LabelIncludeColorsInTMFSFiles.Name = "LabelIncludeColorsInTMFSFiles"
        Me.LabelIncludeColorsInTMFSFiles.Size = New System.Drawing.Size(350, 13)
        Me.LabelIncludeColorsInTMFSFiles.TabIndex = 8
        Me.LabelIncludeColorsInTMFSFiles.Text = "Include colors in file selections files"
        '
        'CheckBoxIncludeColorsInTMFSFiles
        '
        Me.CheckBoxIncludeColorsInTMFSFiles.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBoxIncludeColorsInTMFSFiles.Checked = True
        Me.CheckBoxIncludeColorsInTMFSFiles.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxIncludeColorsInTMFSFiles.Image = CType(resources.GetObject("CheckBoxIncludeColorsInTMFSFiles.Image"), System.Drawing.Image)
        Me.CheckBoxIncludeColorsInTMFSFiles.Location = New System.Drawing.Point(8, 95)
        Me.CheckBoxIncludeColorsInTMFSFiles.Name = "CheckBoxIncludeColorsInTMFSFiles"
        Me.CheckBoxIncludeColorsInTMFSFiles.Size = New System.Drawing.Size(36, 23)
        Me.CheckBoxIncludeColorsInTMFSFiles.TabIndex = 7
        Me.CheckBoxIncludeColorsInTMFSFiles.UseVisualStyleBackColor = True
        '
        'LabelShowButtonInformation
        '
        Me.LabelShowButtonInformation.BackColor = System.Drawing.SystemColors.Control
        Me.LabelShowButtonInformation.Location = New System.Drawing.Point(50, 77)
        Me.LabelShowButtonInformation.Name = "LabelShowButtonInformation"
        Me.LabelShowButtonInformation.Size = New System.Drawing.Size(350, 13)
        Me.LabelShowButtonInformation.TabIndex = 6
        Me.LabelShowButtonInformation.Text = "Show button information"
        '
        'CheckBoxShowButtonInformation
        '
        Me.CheckBoxShowButtonInformation.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBoxShowButtonInformation.Checked = True
        Me.CheckBoxShowButtonInformation.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxShowButtonInformation.Image = CType(resources.GetObject("CheckBoxShowButtonInformation.Image"), System.Drawing.Image)
        Me.CheckBoxShowButtonInformation.Location = New System.Drawing.Point(8, 72)
        Me.CheckBoxShowButtonInformation.Name = "CheckBoxShowButtonInformation"
        Me.CheckBoxShowButtonInformation.Size = New System.Drawing.Size(36, 23)
        Me.CheckBoxShowButtonInformation.TabIndex = 5
        Me.CheckBoxShowButtonInformation.UseVisualStyleBackColor = True
        '
        'LabelShowTooltips
        '
        Me.LabelShowTooltips.BackColor = System.Drawing.SystemColors.Control
        Me.LabelShowTooltips.Location = New System.Drawing.Point(51, 54)
        Me.LabelShowTooltips.Name = "LabelShowTooltips"
        Me.LabelShowTooltips.Size = New System.Drawing.Size(350, 13)
        Me.LabelShowTooltips.TabIndex = 4
        Me.LabelShowTooltips.Text = "Show tooltips"
        '
        'CheckBoxShowTooltips
        '
        Me.CheckBoxShowTooltips.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBoxShowTooltips.Checked = True
        Me.CheckBoxShowTooltips.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxShowTooltips.Image = CType(resources.GetObject("CheckBoxShowTooltips.Image"), System.Drawing.Image)
        Me.CheckBoxShowTooltips.Location = New System.Drawing.Point(8, 49)
        Me.CheckBoxShowTooltips.Name = "CheckBoxShowTooltips"
        Me.CheckBoxShowTooltips.Size = New System.Drawing.Size(36, 23)
        Me.CheckBoxShowTooltips.TabIndex = 3
        Me.CheckBoxShowTooltips.UseVisualStyleBackColor = True
        '
        'LabelAlwaysOnTop
        '
        Me.LabelAlwaysOnTop.BackColor = System.Drawing.SystemColors.Control
        Me.LabelAlwaysOnTop.Location = New System.Drawing.Point(50, 31)
        Me.LabelAlwaysOnTop.Name = "LabelAlwaysOnTop"
        Me.LabelAlwaysOnTop.Size = New System.Drawing.Size(350, 13)
        Me.LabelAlwaysOnTop.TabIndex = 2
        Me.LabelAlwaysOnTop.Text = "Always on top"
        '
        'CheckBoxAlwaysOnTop
        '
        Me.CheckBoxAlwaysOnTop.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBoxAlwaysOnTop.Image = CType(resources.GetObject("CheckBoxAlwaysOnTop.Image"), System.Drawing.Image)
        Me.CheckBoxAlwaysOnTop.Location = New System.Drawing.Point(8, 26)
        Me.CheckBoxAlwaysOnTop.Name = "CheckBoxAlwaysOnTop"
        Me.CheckBoxAlwaysOnTop.Size = New System.Drawing.Size(36, 23)
        Me.CheckBoxAlwaysOnTop.TabIndex = 1
        Me.CheckBoxAlwaysOnTop.UseVisualStyleBackColor = True
        '
        'PictureBoxSettingsPlus
        '
        Me.PictureBoxSettingsPlus.Image = CType(resources.GetObject("PictureBoxSettingsPlus.Image"), System.Drawing.Image)
        Me.PictureBoxSettingsPlus.Location = New System.Drawing.Point(116, 12)
        Me.PictureBoxSettingsPlus.Name = "PictureBoxSettingsPlus"
        Me.PictureBoxSettingsPlus.Size = New System.Drawing.Size(9, 9)
        Me.PictureBoxSettingsPlus.TabIndex = 19
        Me.PictureBoxSettingsPlus.TabStop = False
        Me.PictureBoxSettingsPlus.Visible = False
        '
        'PictureBoxSettingsMinus
        '
        Me.PictureBoxSettingsMinus.Image = CType(resources.GetObject("PictureBoxSettingsMinus.Image"), System.Drawing.Image)
        Me.PictureBoxSettingsMinus.Location = New System.Drawing.Point(8, 12)
        Me.PictureBoxSettingsMinus.Name = "PictureBoxSettingsMinus"
        Me.PictureBoxSettingsMinus.Size = New System.Drawing.Size(9, 9)
        Me.PictureBoxSettingsMinus.TabIndex = 18
        Me.PictureBoxSettingsMinus.TabStop = False
        '
        'LabelSettings
        '
        Me.LabelSettings.AutoSize = True
        Me.LabelSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelSettings.Location = New System.Drawing.Point(20, 10)
        Me.LabelSettings.Name = "LabelSettings"
        Me.LabelSettings.Size = New System.Drawing.Size(45, 13)
        Me.LabelSettings.TabIndex = 0
        Me.LabelSettings.Text = "Settings"
        '
        'Button12
        '
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.Location = New System.Drawing.Point(65, 845)
        Me.Button12.Name = "Button12"
        Me.Button12.Padding = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.Button12.Size = New System.Drawing.Size(118, 46)
        Me.Button12.TabIndex = 8
        Me.Button12.UseVisualStyleBackColor = True
        Me.Button12.Visible = False
        '
        'Button23
        '
        Me.Button23.Image = CType(resources.GetObject("Button23.Image"), System.Drawing.Image)
        Me.Button23.Location = New System.Drawing.Point(179, 845)
        Me.Button23.Name = "Button23"
        Me.Button23.Padding = New System.Windows.Forms.Padding(2, 1, 0, 0)
        Me.Button23.Size = New System.Drawing.Size(118, 46)
        Me.Button23.TabIndex = 9
        Me.Button23.UseVisualStyleBackColor = True
        Me.Button23.Visible = False
        '
        'Button123
        '
        Me.Button123.Image = CType(resources.GetObject("Button123.Image"), System.Drawing.Image)
        Me.Button123.Location = New System.Drawing.Point(293, 845)
        Me.Button123.Name = "Button123"
        Me.Button123.Padding = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.Button123.Size = New System.Drawing.Size(177, 46)
        Me.Button123.TabIndex = 8
        Me.Button123.UseVisualStyleBackColor = True
        Me.Button123.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(816, 903)
        Me.Controls.Add(Me.TextBoxConsole)
        Me.Controls.Add(Me.GroupBoxSettings)
        Me.Controls.Add(Me.GroupBoxLanguage)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBoxROMFiles)
        Me.Controls.Add(Me.GroupBoxUnifiedROM)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.GroupBoxZIPFile)
        Me.Controls.Add(Me.PictureBoxTorreLorLogo)
        Me.Controls.Add(Me.PictureBoxTileMixerLogo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.GroupBoxExternalCommand)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.ButtonMinimize)
        Me.Controls.Add(Me.ButtonHelp)
        Me.Controls.Add(Me.ButtonAbout)
        Me.Controls.Add(Me.ButtonTipsAndTricks)
        Me.Controls.Add(Me.ButtonWhatsNew)
        Me.Controls.Add(Me.ButtonLoadDefaultSettings)
        Me.Controls.Add(Me.ButtonLoadSettings)
        Me.Controls.Add(Me.ButtonSaveSettings)
        Me.Controls.Add(Me.ButtonOpenSettings)
        Me.Controls.Add(Me.Button123)
        Me.Controls.Add(Me.Button23)
        Me.Controls.Add(Me.ButtonRunExternalCommand)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.ButtonAddROMInZIPFile)
        Me.Controls.Add(Me.ButtonSeparateROMFiles)
        Me.Controls.Add(Me.ButtonJoinROMFiles)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tile mixer"
        CType(Me.PictureBoxTileMixerLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxTorreLorLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxROMFiles.ResumeLayout(False)
        Me.GroupBoxROMFiles.PerformLayout()
        CType(Me.PictureBoxROMFilesPlus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxROMFilesMinus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewROMsList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxUnifiedROM.ResumeLayout(False)
        Me.GroupBoxUnifiedROM.PerformLayout()
        CType(Me.PictureBoxUnifiedROMPlus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxUnifiedROMMinus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxZIPFile.ResumeLayout(False)
        Me.GroupBoxZIPFile.PerformLayout()
        CType(Me.PictureBoxZIPFilePlus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxZIPFileMinus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxLanguage.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBoxExternalCommand.ResumeLayout(False)
        Me.GroupBoxExternalCommand.PerformLayout()
        CType(Me.PictureBoxExternalCommandPlus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxExternalCommandMinus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBoxSettings.ResumeLayout(False)
        Me.GroupBoxSettings.PerformLayout()
        CType(Me.PictureBoxSettingsPlus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxSettingsMinus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
