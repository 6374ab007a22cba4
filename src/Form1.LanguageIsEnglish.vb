' Sets every user-visible string on the form to English. That covers labels, grid column headers,
' menu items, tooltips and the Tag strings that hold longer descriptions of each control. All of
' it happens in one method, LanguageIsEnglish, inside a SuspendLayout/ResumeLayout pair, so the
' form lays out once after every text has changed. Many later assignments copy text from controls
' set earlier (menu to label, label to tooltip, checkbox Tag to label Tag), so the order of the
' steps matters. After the texts it refreshes the recent file selections, enables the
' custom-language removal controls, records English as the current language and logs it only on a
' real change, then calls AdjustSettingsLabels.
Imports System.Diagnostics.Eventing.Reader
Imports System.Drawing.Drawing2D
Imports System.IO
Imports Tile_mixer.Form1
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies English to the whole form in one pass. It can be called again at any time: every
    ''' text is overwritten, not appended, so repeated calls leave the same result. The console
    ''' message is the only step that depends on the earlier state, because it is guarded by the
    ''' Language check near the end.
    ''' </summary>
    Private Sub LanguageIsEnglish()
        ' Pauses layout so that the many Text changes below, several of which can resize labels or
        ' menus, do not each trigger a layout pass. The matching ResumeLayout comes after the last
        ' text and Tag assignment, and it must not be skipped.
        Me.SuspendLayout()
        ' Runs before any text is assigned, so whatever it changes is already in place when the
        ' menu items and tooltips below read the custom language fields.
        FixLanguageNames()
        ' Section captions. The Label captions set here are plain literals and do not depend on
        ' any earlier assignment in this method.
        LabelROMFiles.Text = "ROM files"
        ' Renames the grid headers by position, which assumes the grid already has at least three
        ' columns. With fewer, Columns(2) would throw before the rest of the form is translated,
        ' leaving the texts half in the old language.
        DataGridViewROMsList.Columns(0).HeaderText = "File"
        DataGridViewROMsList.Columns(1).HeaderText = "Size (bytes)"
        DataGridViewROMsList.Columns(2).HeaderText = "Path"
        LabelUnifiedROM.Text = "Unified ROM"
        LabelZIPFile.Text = "ZIP file"
        LabelExternalCommand.Text = "External command"
        GroupBoxLanguage.Text = "Language"
        ' Menu item texts. These are set before the settings labels and tooltips further down
        ' because those copy from the menu items. Moving this block after them would make the
        ' labels show the previous language's text.
        MenuFile.Text = "File"
        MenuClearFileSelections.Text = "Clear file selections"
        MenuOpenFileSelections.Text = "Open file selections file"
        MenuSaveFileSelections.Text = "Save file selections"
        RecentFileSelections.Text = "Recent file selections files"
        MenuClearAllRecentFileSelections.Text = "Clear all recent file selections"
        MenuExit.Text = "Exit"
        MenuAction.Text = "Action"
        MenuJoinROMFiles.Text = "Join ROM files"
        MenuSeparateROMFiles.Text = "Separate unified file"
        MenuAddROMFilesInZIPFile.Text = "Add ROM files to ZIP file"
        MenuExecuteExternalCommand.Text = "Execute external command"
        MenuAction12.Text = "Separate ROM files and add ROM files in ZIP file"
        MenuAction23.Text = "Add ROM files in ZIP file and execute external command"
        MenuAction123.Text = "Separate ROM files, add ROM files in ZIP file and execute external command"
        MenuSettings.Text = "Settings"
        ' Copies the group box caption set a few lines above, so the Language menu and the
        ' Language group always show the same word. This only works because GroupBoxLanguage.Text
        ' was assigned first.
        MenuLanguage.Text = GroupBoxLanguage.Text
        MenuGreek.Text = "Greek / Ελληνικά"
        MenuEnglish.Text = "English"
        ' The custom language menu item shows CustomLanguageEnglish verbatim. The removal item two
        ' lines below builds on the same field: if it holds "French", that item reads "Remove
        ' French".
        MenuCustomLanguage.Text = CustomLanguageEnglish
        MenuAddCustomLanguage.Text = "Add language"
        ' String concatenation with the field's current value. If the field is empty the item
        ' reads just "Remove ", because nothing here checks for a missing custom language.
        MenuRemoveCustomLanguage.Text = "Remove " & CustomLanguageEnglish
        MenuAlwaysOnTop.Text = "Always on top"
        MenuShowTooltips.Text = "Show tooltips"
        MenuShowButtonInformation.Text = "Show button information"
        MenuIncludeColorsInTMFSFiles.Text = "Include colors in file selections files"
        MenuLoadSettingsAtStartup.Text = "Load settings at startup"
        MenuLoadMostRecentFileSelectionsFileAtStartup.Text = "Load most recent file selections file at startup"
        MenuShowTipsAndTricksAtStartup.Text = "Show tips and tricks at startup"
        ' In a VB string literal a doubled quote "" produces one quote character. The caption is
        ' therefore shown as: Join buttons "Separate ROM files" and "Add ROMs in ZIP file".
        MenuJoinButtons12.Text = "Join buttons ""Separate ROM files"" and ""Add ROMs in ZIP file"""
        MenuJoinButtons23.Text = "Join buttons ""Add ROMs In ZIP file"" and ""Execute external command"""
        MenuJoinButtons123.Text = "Join all three above buttons"
        MenuAskBeforeOverwritingROMFiles.Text = "Ask before overwriting ROM files"
        MenuAskBeforeOverwritingUnifiedROMFile.Text = "Ask before overwriting unified ROM files"
        MenuAskBeforeOverwritingZIPFile.Text = "Ask before overwriting ZIP files"
        MenuAskBeforeOverwritingFileSelectionsFiles.Text = "Ask before overwriting file selections files"
        MenuOpenSettings.Text = "Open settings file"
        MenuSaveSettings.Text = "Save settings"
        MenuLoadSettings.Text = "Load settings"
        MenuLoadDefaultSettings.Text = "Load default settings"
        MenuHelpMain.Text = "Help"
        MenuWhatsNew.Text = "What's new"
        MenuTipsAndTricks.Text = "Tips and tricks"
        ' Uses the running assembly's name from My.Application.Info instead of a literal. Renaming
        ' the assembly changes this caption and the texts built from it below (the logo Tag, the
        ' About button Tag and the Exit button Tag).
        MenuAbout.Text = "About " & My.Application.Info.AssemblyName
        ' The secondary Help item mirrors the main Help menu caption, so MenuHelpMain.Text must
        ' already be set.
        MenuHelp.Text = MenuHelpMain.Text
        ' The settings-panel labels take their text from the matching menu items set above,
        ' keeping each menu entry and its checkbox label worded identically. For example,
        ' LabelAlwaysOnTop gets "Always on top" from MenuAlwaysOnTop.
        LabelSettings.Text = MenuSettings.Text
        LabelAlwaysOnTop.Text = MenuAlwaysOnTop.Text
        LabelShowTooltips.Text = MenuShowTooltips.Text
        LabelShowButtonInformation.Text = MenuShowButtonInformation.Text
        LabelIncludeColorsInTMFSFiles.Text = MenuIncludeColorsInTMFSFiles.Text
        LabelAskBeforeOverwritingROMFiles.Text = MenuAskBeforeOverwritingROMFiles.Text
        LabelAskBeforeOverwritingUnifiedROMFile.Text = MenuAskBeforeOverwritingUnifiedROMFile.Text
        LabelAskBeforeOverwritingZIPFile.Text = MenuAskBeforeOverwritingZIPFile.Text
        LabelAskBeforeOverwritingFileSelectionsFiles.Text = MenuAskBeforeOverwritingFileSelectionsFiles.Text
        LabelJoinButtons12.Text = MenuJoinButtons12.Text
        LabelJoinButtons23.Text = MenuJoinButtons23.Text
        LabelJoinButtons123.Text = MenuJoinButtons123.Text
        LabelLoadSettingsAtStartup.Text = MenuLoadSettingsAtStartup.Text
        LabelLoadMostRecentFileSelectionsFileAtStartup.Text = MenuLoadMostRecentFileSelectionsFileAtStartup.Text
        LabelShowTipsAndTricksAtStartup.Text = MenuShowTipsAndTricksAtStartup.Text
        ' Tooltips hold short texts. The longer explanations go into each control's Tag later in
        ' this method, so a control carries two separate English strings.
        ToolTip1.SetToolTip(PictureBoxSettingsMinus, "Hide settings section")
        ToolTip1.SetToolTip(PictureBoxSettingsPlus, "Show settings section")
        ' The settings checkboxes reuse the label text set just above as their tooltip. The chain
        ' is menu item to label to tooltip: "Always on top" flows from MenuAlwaysOnTop.Text to
        ' LabelAlwaysOnTop.Text to the tooltip of CheckBoxAlwaysOnTop. The labels must be assigned
        ' before these calls.
        ToolTip1.SetToolTip(CheckBoxAlwaysOnTop, LabelAlwaysOnTop.Text)
        ToolTip1.SetToolTip(CheckBoxShowTooltips, LabelShowTooltips.Text)
        ToolTip1.SetToolTip(CheckBoxShowButtonInformation, LabelShowButtonInformation.Text)
        ToolTip1.SetToolTip(CheckBoxIncludeColorsInTMFSFiles, LabelIncludeColorsInTMFSFiles.Text)
        ToolTip1.SetToolTip(CheckBoxLoadSettingsAtStartup, LabelLoadSettingsAtStartup.Text)
        ToolTip1.SetToolTip(CheckBoxLoadMostRecentFileSelectionsFileAtStartup, LabelLoadMostRecentFileSelectionsFileAtStartup.Text)
        ToolTip1.SetToolTip(CheckBoxShowTipsAndTricksAtStartup, LabelShowTipsAndTricksAtStartup.Text)
        ToolTip1.SetToolTip(CheckBoxAskBeforeOverwritingROMFiles, LabelAskBeforeOverwritingROMFiles.Text)
        ToolTip1.SetToolTip(CheckBoxAskBeforeOverwritingUnifiedROMFile, LabelAskBeforeOverwritingUnifiedROMFile.Text)
        ToolTip1.SetToolTip(CheckBoxAskBeforeOverwritingZIPFile, LabelAskBeforeOverwritingZIPFile.Text)
        ToolTip1.SetToolTip(CheckBoxAskBeforeOverwritingFileSelectionsFiles, LabelAskBeforeOverwritingFileSelectionsFiles.Text)
        ToolTip1.SetToolTip(CheckBoxJoinButtons12, LabelJoinButtons12.Text)
        ToolTip1.SetToolTip(CheckBoxJoinButtons23, LabelJoinButtons23.Text)
        ToolTip1.SetToolTip(CheckBoxJoinButtons123, LabelJoinButtons123.Text)
        ' Each of the four sections (ROM files list, unified ROM, ZIP file, external command) gets
        ' the same set of tooltips in the same order: hide/show icons, lock checkbox, select,
        ' clear, undo, redo, the two path-opening buttons and the two color buttons. Keep new
        ' controls in that pattern.
        ToolTip1.SetToolTip(PictureBoxROMFilesMinus, "Hide ROM files list section")
        ToolTip1.SetToolTip(PictureBoxROMFilesPlus, "Show ROM files list section")
        ToolTip1.SetToolTip(CheckBoxProtectROMsList, "Protect ROM files list")
        ToolTip1.SetToolTip(ButtonSelectROMFiles, "Select and add ROM files you want to unify")
        ToolTip1.SetToolTip(ButtonClearROMsList, "Clear ROM files selection")
        ToolTip1.SetToolTip(ButtonROMsListUndo, "Undo last ROM files selection change")
        ToolTip1.SetToolTip(ButtonROMsListRedo, "Redo last ROM files selection change")
        ToolTip1.SetToolTip(ButtonROMsListExplorer, "Open ROM files paths with Windows Explorer")
        ToolTip1.SetToolTip(ButtonROMsListCMD, "Open ROM files paths with CMD")
        ' Right click cycles the background color backwards. The same wording recurs in the three
        ' other sections' back-color tooltips and Tags.
        ToolTip1.SetToolTip(ButtonROMsListBackColor, "Change ROM files selection background color (right click to cycle backwards)")
        ToolTip1.SetToolTip(ButtonROMsListFontColor, "Change ROM files selection font color (black/white)")
        ToolTip1.SetToolTip(ButtonROMsListDeleteRow, "Remove selected ROM files from list")
        ToolTip1.SetToolTip(ButtonROMsListSwitchRows, "Switch two ROM files in the list")
        ToolTip1.SetToolTip(ButtonROMsListMoveRowsUp, "Move ROM files up in the list")
        ToolTip1.SetToolTip(ButtonROMsListMoveRowsDown, "Move ROM files down in the list")
        ToolTip1.SetToolTip(CheckBoxROMsListGrid, "Show/hide grid")
        ToolTip1.SetToolTip(PictureBoxUnifiedROMMinus, "Hide unified ROM section")
        ToolTip1.SetToolTip(PictureBoxUnifiedROMPlus, "Show unified ROM section")
        ToolTip1.SetToolTip(CheckBoxUnifiedROMLock, "Protect unified ROM selection")
        ToolTip1.SetToolTip(ButtonUnifiedROMSelect, "Select unified ROM")
        ToolTip1.SetToolTip(ButtonUnifiedROMClear, "Clear unified ROM selection")
        ToolTip1.SetToolTip(ButtonUnifiedROMUndo, "Undo last unified ROM selection change")
        ToolTip1.SetToolTip(ButtonUnifiedROMRedo, "Redo last unified ROM selection change")
        ToolTip1.SetToolTip(ButtonUnifiedROMExplorer, "Open unified ROM path with Windows Explorer")
        ToolTip1.SetToolTip(ButtonUnifiedROMCMD, "Open unified ROM path with CMD")
        ToolTip1.SetToolTip(ButtonUnifiedROMBackColor, "Change unified ROM selection background color (right click to cycle backwards)")
        ToolTip1.SetToolTip(ButtonUnifiedROMFontColor, "Change unified ROM selection font color (black/white)")
        ToolTip1.SetToolTip(LabelUnifiedROMFilename, "Unified ROM filename")
        ToolTip1.SetToolTip(LabelUnifiedROMSizeBytes, "Unified ROM size (in bytes)")
        ToolTip1.SetToolTip(LabelUnifiedROMPath, "Unified ROM path")
        ToolTip1.SetToolTip(PictureBoxZIPFileMinus, "Hide ZIP file section")
        ToolTip1.SetToolTip(PictureBoxZIPFilePlus, "Show ZIP file section")
        ToolTip1.SetToolTip(CheckBoxZIPFileLock, "Protect ZIP file selection")
        ToolTip1.SetToolTip(ButtonZIPFileSelect, "Select ZIP file")
        ToolTip1.SetToolTip(ButtonZIPFileClear, "Clear ZIP file selection")
        ToolTip1.SetToolTip(ButtonZIPFileUndo, "Undo last ZIP file selection change")
        ToolTip1.SetToolTip(ButtonZIPFileRedo, "Redo last ZIP file selection change")
        ToolTip1.SetToolTip(ButtonZIPFileExplorer, "Open ZIP file path with Windows Explorer")
        ToolTip1.SetToolTip(ButtonZIPFileCMD, "Open ZIP file path with CMD")
        ToolTip1.SetToolTip(ButtonZIPFileBackColor, "Change ZIP file selection background color (right click to cycle backwards)")
        ToolTip1.SetToolTip(ButtonZIPFileFontColor, "Change ZIP file selection font color (black/white)")
        ToolTip1.SetToolTip(LabelZIPFileFilename, "ZIP file filename")
        ToolTip1.SetToolTip(LabelZIPFileSizeBytes, "ZIP file size (in bytes)")
        ToolTip1.SetToolTip(LabelZIPFilePath, "ZIP file path")
        ToolTip1.SetToolTip(PictureBoxExternalCommandMinus, "Hide external command section")
        ToolTip1.SetToolTip(PictureBoxExternalCommandPlus, "Show external command section")
        ToolTip1.SetToolTip(CheckBoxExternalCommandLock, "Protect external command field")
        ToolTip1.SetToolTip(ButtonExternalCommandSelectPath, "Select a file to fill in the field")
        ToolTip1.SetToolTip(ButtonExternalCommandClear, "Clear external command field")
        ToolTip1.SetToolTip(ButtonExternalCommandUndo, "Undo last external command field change")
        ToolTip1.SetToolTip(ButtonExternalCommandRedo, "Redo last external command field change")
        ToolTip1.SetToolTip(ButtonExternalCommandExplorer, "Open contained path with Windows Explorer")
        ToolTip1.SetToolTip(ButtonExternalCommandCMD, "Open contained path with CMD")
        ToolTip1.SetToolTip(ButtonExternalCommandBackColor, "Change external command field background color (right click to cycle backwards)")
        ToolTip1.SetToolTip(ButtonExternalCommandFontColor, "Change external command field font color (black/white)")
        ToolTip1.SetToolTip(TextBoxExternalCommand, "External command you can execute (e.g. to start an emulator)")
        ' The language radio buttons reuse the menu captions. The Greek option's tooltip is
        ' therefore bilingual, and the custom option shows CustomLanguageEnglish, as set on
        ' MenuCustomLanguage above.
        ToolTip1.SetToolTip(RadioButtonGreek, MenuGreek.Text)
        ToolTip1.SetToolTip(RadioButtonEnglish, MenuEnglish.Text)
        ToolTip1.SetToolTip(RadioButtonCustomLanguage, MenuCustomLanguage.Text)
        ToolTip1.SetToolTip(ButtonAddCustomLanguage, MenuAddCustomLanguage.Text)
        ToolTip1.SetToolTip(ButtonRemoveCustomLanguage, MenuRemoveCustomLanguage.Text)
        ' The action buttons share the menu captions, so a button and its menu item always
        ' describe the same action in the same words.
        ToolTip1.SetToolTip(ButtonJoinROMFiles, MenuJoinROMFiles.Text)
        ToolTip1.SetToolTip(ButtonSeparateROMFiles, MenuSeparateROMFiles.Text)
        ToolTip1.SetToolTip(ButtonAddROMInZIPFile, MenuAddROMFilesInZIPFile.Text)
        ToolTip1.SetToolTip(ButtonRunExternalCommand, MenuExecuteExternalCommand.Text)
        ' The combined-action buttons get the long menu captions as tooltips. Their Tags further
        ' down are set from the same menu texts.
        ToolTip1.SetToolTip(Button12, MenuAction12.Text)
        ToolTip1.SetToolTip(Button23, MenuAction23.Text)
        ToolTip1.SetToolTip(Button123, MenuAction123.Text)
        ToolTip1.SetToolTip(ButtonOpenSettings, MenuOpenSettings.Text)
        ToolTip1.SetToolTip(ButtonSaveSettings, MenuSaveSettings.Text)
        ToolTip1.SetToolTip(ButtonLoadSettings, MenuLoadSettings.Text)
        ToolTip1.SetToolTip(ButtonLoadDefaultSettings, MenuLoadDefaultSettings.Text)
        ToolTip1.SetToolTip(ButtonWhatsNew, MenuWhatsNew.Text)
        ToolTip1.SetToolTip(ButtonTipsAndTricks, MenuTipsAndTricks.Text)
        ToolTip1.SetToolTip(ButtonAbout, MenuAbout.Text)
        ToolTip1.SetToolTip(ButtonHelp, MenuHelpMain.Text)
        ' The minimize button has its own literal here because it does not copy from any menu item
        ' shown in this method.
        ToolTip1.SetToolTip(ButtonMinimize, "Minimize window")
        ToolTip1.SetToolTip(ButtonExit, MenuExit.Text)
        ' Tags receive the long descriptions. They are stored as Object values on each control,
        ' separate from the tooltip texts above, and the application name is inserted at run time.
        PictureBoxTileMixerLogo.Tag = My.Application.Info.AssemblyName & " is a program that separates and unifies two or more interleaved ROM files that share a set of data."
        PictureBoxTorreLorLogo.Tag = "Visit TorreLor for more programs and greek translations of video games."
        TextBoxConsole.Tag = "In the console monitor you will be able to see your actions and any warning and error messages."
        PictureBoxSettingsMinus.Tag = "You can hide the settings section if you are not going to change any."
        PictureBoxSettingsPlus.Tag = "Show the settings section."
        LabelSettings.Tag = "Double click to show or hide the settings section."
        CheckBoxAlwaysOnTop.Tag = "The program window can be always on top so you can always see it."
        CheckBoxShowTooltips.Tag = "You can see explanatory tooltips on each control of the form."
        CheckBoxShowButtonInformation.Tag = "You can see explanatory comments for each control of the form and know why some may be disabled."
        CheckBoxIncludeColorsInTMFSFiles.Tag = "You can restore the field colors when loading file selections files, or leave them as they are."
        CheckBoxLoadSettingsAtStartup.Tag = "Every time you start the program, it will load the settings you have saved."
        CheckBoxLoadMostRecentFileSelectionsFileAtStartup.Tag = "Every time you start the program, it will load the most recent file selections file so you can continue your work."
        CheckBoxShowTipsAndTricksAtStartup.Tag = "Every time you start the program you will see a tip on the console."
        CheckBoxAskBeforeOverwritingROMFiles.Tag = "You can save time if you are confident you always want to replace the ROM files."
        CheckBoxAskBeforeOverwritingUnifiedROMFile.Tag = "You can save time if you are confident you always want to replace the unified ROM file."
        CheckBoxAskBeforeOverwritingZIPFile.Tag = "You can save time if you are confident you always want to replace the ZIP file."
        CheckBoxAskBeforeOverwritingFileSelectionsFiles.Tag = "You can save time if you are confident you always want to replace the file selections files."
        CheckBoxJoinButtons12.Tag = "You can join buttons ""Separate ROM files"" and ""Add ROMs In ZIP file"" if it's possible."
        CheckBoxJoinButtons23.Tag = "You can join buttons ""Add ROMs In ZIP file"" and ""Execute external command"" if it's possible."
        CheckBoxJoinButtons123.Tag = "You can join all three above buttons if it's possible. This setting takes precedence over the above, but they also apply."
        ' Each settings label gets the same Tag object as its checkbox, so hovering either shows
        ' one description. This needs the checkbox Tags from the block above to already hold the
        ' English text.
        LabelAlwaysOnTop.Tag = CheckBoxAlwaysOnTop.Tag
        LabelShowTooltips.Tag = CheckBoxShowTooltips.Tag
        LabelShowButtonInformation.Tag = CheckBoxShowButtonInformation.Tag
        LabelIncludeColorsInTMFSFiles.Tag = CheckBoxIncludeColorsInTMFSFiles.Tag
        LabelLoadSettingsAtStartup.Tag = CheckBoxLoadSettingsAtStartup.Tag
        LabelLoadMostRecentFileSelectionsFileAtStartup.Tag = CheckBoxLoadMostRecentFileSelectionsFileAtStartup.Tag
        LabelShowTipsAndTricksAtStartup.Tag = CheckBoxShowTipsAndTricksAtStartup.Tag
        LabelAskBeforeOverwritingROMFiles.Tag = CheckBoxAskBeforeOverwritingROMFiles.Tag
        LabelAskBeforeOverwritingUnifiedROMFile.Tag = CheckBoxAskBeforeOverwritingUnifiedROMFile.Tag
        LabelAskBeforeOverwritingZIPFile.Tag = CheckBoxAskBeforeOverwritingZIPFile.Tag
        LabelAskBeforeOverwritingFileSelectionsFiles.Tag = CheckBoxAskBeforeOverwritingFileSelectionsFiles.Tag
        LabelJoinButtons12.Tag = CheckBoxJoinButtons12.Tag
        LabelJoinButtons23.Tag = CheckBoxJoinButtons23.Tag
        LabelJoinButtons123.Tag = CheckBoxJoinButtons123.Tag
        ' Section Tags follow the same order as the tooltip block: hide/show icons, section
        ' caption, lock checkbox, then the section's buttons.
        PictureBoxROMFilesMinus.Tag = "You can hide the ROM files list section if you are not going to change it."
        PictureBoxROMFilesPlus.Tag = "Show the ROM files list section."
        LabelROMFiles.Tag = "Double click to show or hide the ROM files list section."
        CheckBoxProtectROMsList.Tag = "You can disable all buttons in order to protect the ROM files list."
        ButtonSelectROMFiles.Tag = "Select ROM files in your computer. If you want to separate a unified file, they don't need to exist from before."
        ButtonClearROMsList.Tag = "Clear the ROM files list."
        ButtonROMsListUndo.Tag = "Undo last action in the ROM files list."
        ButtonROMsListRedo.Tag = "Redo last action in the ROM files list."
        ButtonROMsListExplorer.Tag = "Open the paths of the ROM files in the ROM files list with Windows Explorer."
        ButtonROMsListCMD.Tag = "Open the paths of the ROM files in the ROM files list with CMD."
        ButtonROMsListBackColor.Tag = "Change ROM files list background color. Right click to cycle backwards."
        ButtonROMsListFontColor.Tag = "Change ROM files list font color (black/white)."
        ButtonROMsListDeleteRow.Tag = "Remove selected ROM files from the ROM files list."
        ButtonROMsListSwitchRows.Tag = "Switch two ROM files in the ROM files list. If the list has more than two files, two must be selected."
        ButtonROMsListMoveRowsUp.Tag = "Move all ROM files up in the ROM files list."
        ButtonROMsListMoveRowsDown.Tag = "Move all ROM files down in the ROM files list."
        CheckBoxROMsListGrid.Tag = "Show/hide grid in the ROM files list."
        ' The grid's Tag describes both directions of use: rows that are joined into a unified
        ' file, or files produced by separating one.
        DataGridViewROMsList.Tag = "List of ROM files that will be unified, or created be saparating a unified file."
        PictureBoxUnifiedROMMinus.Tag = "You can hide the unified ROM section if you are not going to change it."
        PictureBoxUnifiedROMPlus.Tag = "Show the unified ROM section."
        LabelUnifiedROM.Tag = "Double click to show or hide the unified ROM section."
        CheckBoxUnifiedROMLock.Tag = "You can disable all buttons in order to protect the unified ROM selection."
        ButtonUnifiedROMSelect.Tag = "Select the unified ROM file in your computer. If you want to unify seperate ROM files, it doesn't need to exist from before."
        ButtonUnifiedROMClear.Tag = "Clear the unified ROM file selection."
        ButtonUnifiedROMUndo.Tag = "Undo last action in the unified ROM file selection."
        ButtonUnifiedROMRedo.Tag = "Redo last action in the unified ROM file selection."
        ButtonUnifiedROMExplorer.Tag = "Open the paths of the files in the unified ROM file selection with Windows Explorer."
        ButtonUnifiedROMCMD.Tag = "Open the path of the file in the unified ROM file selection with CMD."
        ButtonUnifiedROMBackColor.Tag = "Change unified ROM file selection background color. Right click to cycle backwards."
        ButtonUnifiedROMFontColor.Tag = "Change unified ROM selection font color (black/white)."
        LabelUnifiedROMFilename.Tag = "Unified ROM file filename."
        LabelUnifiedROMSizeBytes.Tag = "Unified ROM file size (bytes)."
        LabelUnifiedROMPath.Tag = "Unified ROM file path."
        PictureBoxZIPFileMinus.Tag = "You can hide the ZIP file section if you are not going to change it."
        PictureBoxZIPFilePlus.Tag = "Show the ZIP file section."
        LabelZIPFile.Tag = "Double click to show or hide the ZIP file section."
        CheckBoxZIPFileLock.Tag = "You can disable all buttons in order to protect the ZIP file selection."
        ButtonZIPFileSelect.Tag = "Select the ZIP file in your computer. If you want to unify seperate ROM files, it doesn't need to exist from before."
        ButtonZIPFileClear.Tag = "Clear the ZIP file selection."
        ButtonZIPFileUndo.Tag = "Undo last action in the ZIP file selection."
        ButtonZIPFileRedo.Tag = "Redo last action in the ZIP file selection."
        ButtonZIPFileExplorer.Tag = "Open the paths of the files in the ZIP file selection with Windows Explorer."
        ButtonZIPFileCMD.Tag = "Open the path of the file in the ZIP file selection with CMD."
        ButtonZIPFileBackColor.Tag = "Change ZIP file selection background color. Right click to cycle backwards."
        ButtonZIPFileFontColor.Tag = "Change ZIP file selection font color (black/white)."
        LabelZIPFileFilename.Tag = "ZIP file filename."
        LabelZIPFileSizeBytes.Tag = "ZIP file size (bytes)."
        LabelZIPFilePath.Tag = "ZIP file path."
        PictureBoxExternalCommandMinus.Tag = "You can hide the external command section if you are not going to change it."
        PictureBoxExternalCommandPlus.Tag = "Show the external command section."
        LabelExternalCommand.Tag = "Double click to show or hide the external command section."
        CheckBoxExternalCommandLock.Tag = "You can disable all buttons in order to protect the external command field."
        ButtonExternalCommandSelectPath.Tag = "Choose a file in your computer to fill in the external command field with the full path."
        ButtonExternalCommandClear.Tag = "Clear the external command field."
        ButtonExternalCommandUndo.Tag = "Undo last action in the external command field."
        ButtonExternalCommandRedo.Tag = "Redo last action in the external command field."
        ButtonExternalCommandExplorer.Tag = "Open the path in the external command field with Windows Explorer."
        ButtonExternalCommandCMD.Tag = "Open the path in the external command field with CMD."
        ButtonExternalCommandBackColor.Tag = "Change external command field background color. Right click to cycle backwards."
        ButtonExternalCommandFontColor.Tag = "Change external command field font color (black/white)."
        TextBoxExternalCommand.Tag = "External command, it needs to include the full path. E.g. C:\Romhacking\Willow.bat or C:\Romhacking\mame willow -video gdi."
        RadioButtonGreek.Tag = "Change language to Greek."
        RadioButtonEnglish.Tag = "Change language to English."
        ' This one uses CustomLanguage, while the menu item and the Remove texts use
        ' CustomLanguageEnglish. Two different fields feed the custom-language texts in this
        ' method.
        RadioButtonCustomLanguage.Tag = "Change language to " & CustomLanguage
        ButtonAddCustomLanguage.Tag = "Add language from file."
        ' Concatenates CustomLanguageEnglish, so with "French" this Tag reads "Remove French
        ' language.".
        ButtonRemoveCustomLanguage.Tag = "Remove " & CustomLanguageEnglish & " language."
        ButtonJoinROMFiles.Tag = "Unify ROM files."
        ButtonSeparateROMFiles.Tag = "Separate unified ROM file."
        ButtonAddROMInZIPFile.Tag = "Add ROM files to ZIP file."
        ButtonRunExternalCommand.Tag = "Execute external command."
        ' The combined-action buttons use their menu captions as Tags. Their Tag and tooltip are
        ' therefore identical.
        Button12.Tag = MenuAction12.Text
        Button23.Tag = MenuAction23.Text
        Button123.Tag = MenuAction123.Text
        ' Settings and help buttons get literal Tags. Only the About and Exit texts embed the
        ' assembly name.
        ButtonOpenSettings.Tag = "Open settings file with Notepad."
        ButtonSaveSettings.Tag = "Save current settings to file."
        ButtonLoadSettings.Tag = "Load settings from file."
        ButtonLoadDefaultSettings.Tag = "Load default settings."
        ButtonWhatsNew.Tag = "What's new."
        ButtonTipsAndTricks.Tag = "Show tips and tricks."
        ButtonAbout.Tag = "Information about " & My.Application.Info.AssemblyName & "."
        ButtonHelp.Tag = "Show program help."
        ButtonMinimize.Tag = "Minimize window."
        ButtonExit.Tag = "Close " & My.Application.Info.AssemblyName & "."
        ' Resets this control's Tag to an empty string, so no text from the previously active
        ' language stays attached to it.
        ControlInformation.Tag = ""
        ' Called after all fixed texts are in place and before layout resumes, so whatever it
        ' changes in the recent file selections menu is included in the single layout pass.
        RefreshRecentFileSelections()
        ' Both removal controls are enabled unconditionally each time English is applied, whatever
        ' state they were in before.
        ButtonRemoveCustomLanguage.Enabled = True
        MenuRemoveCustomLanguage.Enabled = True
        ' Resumes layout and applies the pending layout once for all the text changes made since
        ' SuspendLayout. Placing it before the console logging means the form is fully translated
        ' when the message appears.
        Me.ResumeLayout()
        ' The language field is updated and the switch is logged only on a real change. If
        ' Language is "Greek", it becomes "English" and one console line is written. If it is
        ' already "English", the whole block is skipped, so re-applying English writes no
        ' duplicate message.
        If Language <> "English" Then
            Language = "English"
            ' Calls AppendToConsole with "White" as the second argument and False as the third.
            ' The message itself is in English because this is the English path.
            AppendToConsole("Selected language is English", "White", False)
        End If
        ' Runs after layout has resumed and outside the If, so it is called on every invocation,
        ' including when the language was already English.
        AdjustSettingsLabels()
    End Sub
End Class
