' Retranslates the main form into the loaded custom language, then makes that language the active
' one. Most captions, tooltips, information tags and disabled-button messages come from
' GetCustomLanguageValue. Each lookup key is the control's name, with "Tag" appended for
' information text. Many other strings are copied from menu or label text set earlier in the same
' method, so the order of the assignments matters. Layout stays suspended while the controls
' change. After that, the Language field is switched to CustomLanguage if it differs, and
' AdjustSettingsLabels rebuilds the settings labels from the new value.
Imports System.IO
Imports System.IO.Compression
Imports Microsoft.VisualBasic.FileIO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Custom Language"
    ''' <summary>
    ''' Rebuilds the form's text in a fixed order: captions, menu items, settings labels, tooltips,
    ''' information tags, cached disabled messages and refresh calls. It ends by switching the
    ''' language and rebuilding the settings labels. Each later step may copy text that an earlier
    ''' step assigned, so moving a block up can leave it copying the previous language's text.
    ''' </summary>
    Private Sub LanguageIsCustomLanguage()
        ' Every Text, tooltip and Tag change below happens while layout is suspended, so the form
        ' lays out once at the matching ResumeLayout near the end instead of once for each
        ' control.
        Me.SuspendLayout()

        ' This call runs before any custom-language lookup below, so whatever it prepares is
        ' already in place when the first caption is read.
        FixLanguageNames()

        '*****************************************************************************************************
        'Fix LabelROMFiles, DataGridViewROMsList and other labels:
        LabelROMFiles.Text = GetCustomLanguageValue("LabelROMFiles")
        ' The grid's headers are addressed by index 0, 1 and 2, so the grid must already hold at
        ' least three columns. Fewer columns would make these lines throw before the menus are
        ' translated.
        DataGridViewROMsList.Columns(0).HeaderText = GetCustomLanguageValue("DataGridViewROMsListColumns0HeaderText")
        DataGridViewROMsList.Columns(1).HeaderText = GetCustomLanguageValue("DataGridViewROMsListColumns1HeaderText")
        DataGridViewROMsList.Columns(2).HeaderText = GetCustomLanguageValue("DataGridViewROMsListColumns2HeaderText")
        LabelUnifiedROM.Text = GetCustomLanguageValue("LabelUnifiedROM")
        LabelZIPFile.Text = GetCustomLanguageValue("LabelZIPFile")
        LabelExternalCommand.Text = GetCustomLanguageValue("LabelExternalCommand")

        '*****************************************************************************************************
        'Fix all menu item texts:
        GroupBoxLanguage.Text = GetCustomLanguageValue("GroupBoxLanguage")
        ' The menu item keys repeat the control names exactly, for example "MenuFile" for
        ' MenuFile. A new menu item therefore needs a key of that same name that
        ' GetCustomLanguageValue can resolve.
        MenuFile.Text = GetCustomLanguageValue("MenuFile")
        MenuClearFileSelections.Text = GetCustomLanguageValue("MenuClearFileSelections")
        MenuOpenFileSelections.Text = GetCustomLanguageValue("MenuOpenFileSelections")
        MenuSaveFileSelections.Text = GetCustomLanguageValue("MenuSaveFileSelections")
        RecentFileSelections.Text = GetCustomLanguageValue("RecentFileSelections")
        MenuClearAllRecentFileSelections.Text = GetCustomLanguageValue("MenuClearAllRecentFileSelections")
        MenuExit.Text = GetCustomLanguageValue("MenuExit")
        MenuAction.Text = GetCustomLanguageValue("MenuAction")
        MenuJoinROMFiles.Text = GetCustomLanguageValue("MenuJoinROMFiles")
        MenuSeparateROMFiles.Text = GetCustomLanguageValue("MenuSeparateROMFiles")
        MenuAddROMFilesInZIPFile.Text = GetCustomLanguageValue("MenuAddROMFilesInZIPFile")
        MenuExecuteExternalCommand.Text = GetCustomLanguageValue("MenuExecuteExternalCommand")
        ' The three combined-action items get their own keys here. Later, the Button12, Button23
        ' and Button123 tooltips and tags copy these texts instead of being looked up.
        MenuAction12.Text = GetCustomLanguageValue("MenuAction12")
        MenuAction23.Text = GetCustomLanguageValue("MenuAction23")
        MenuAction123.Text = GetCustomLanguageValue("MenuAction123")
        MenuSettings.Text = GetCustomLanguageValue("MenuSettings")
        ' No lookup here: the language menu copies the group box caption assigned just above. One
        ' key therefore drives both, and this line must stay after the GroupBoxLanguage
        ' assignment.
        MenuLanguage.Text = GroupBoxLanguage.Text
        ' The Greek and English item names are read from the custom language's own values, so the
        ' custom language decides how the built-in languages are named while it is active.
        MenuGreek.Text = GetCustomLanguageValue("MenuGreek")
        MenuEnglish.Text = GetCustomLanguageValue("MenuEnglish")
        ' The custom language item shows the CustomLanguage value itself rather than a translated
        ' string, so its caption is whatever name that field holds.
        MenuCustomLanguage.Text = CustomLanguage
        ' The looked-up template carries a "<0000>" placeholder that Replace fills with the custom
        ' language name. For example, "Remove <0000>" with CustomLanguage "French" becomes "Remove
        ' French". A template without the placeholder is used unchanged.
        MenuRemoveCustomLanguage.Text = Replace(GetCustomLanguageValue("MenuRemoveCustomLanguage"), "<0000>", CustomLanguage)
        MenuAlwaysOnTop.Text = GetCustomLanguageValue("MenuAlwaysOnTop")
        MenuShowTooltips.Text = GetCustomLanguageValue("MenuShowTooltips")
        MenuShowButtonInformation.Text = GetCustomLanguageValue("MenuShowButtonInformation")
        MenuIncludeColorsInTMFSFiles.Text = GetCustomLanguageValue("MenuIncludeColorsInTMFSFiles")
        MenuLoadSettingsAtStartup.Text = GetCustomLanguageValue("MenuLoadSettingsAtStartup")
        MenuLoadMostRecentFileSelectionsFileAtStartup.Text = GetCustomLanguageValue("MenuLoadMostRecentFileSelectionsFileAtStartup")
        MenuShowTipsAndTricksAtStartup.Text = GetCustomLanguageValue("MenuShowTipsAndTricksAtStartup")
        ' The join-button settings items are translated here, and the matching settings labels and
        ' checkbox tooltips further down copy them. One key per setting therefore feeds three
        ' controls.
        MenuJoinButtons12.Text = GetCustomLanguageValue("MenuJoinButtons12")
        MenuJoinButtons23.Text = GetCustomLanguageValue("MenuJoinButtons23")
        MenuJoinButtons123.Text = GetCustomLanguageValue("MenuJoinButtons123")
        MenuAskBeforeOverwritingROMFiles.Text = GetCustomLanguageValue("MenuAskBeforeOverwritingROMFiles")
        MenuAskBeforeOverwritingUnifiedROMFile.Text = GetCustomLanguageValue("MenuAskBeforeOverwritingUnifiedROMFile")
        MenuAskBeforeOverwritingZIPFile.Text = GetCustomLanguageValue("MenuAskBeforeOverwritingZIPFile")
        MenuAskBeforeOverwritingFileSelectionsFiles.Text = GetCustomLanguageValue("MenuAskBeforeOverwritingFileSelectionsFiles")
        MenuOpenSettings.Text = GetCustomLanguageValue("MenuOpenSettings")
        MenuSaveSettings.Text = GetCustomLanguageValue("MenuSaveSettings")
        MenuLoadSettings.Text = GetCustomLanguageValue("MenuLoadSettings")
        MenuLoadDefaultSettings.Text = GetCustomLanguageValue("MenuLoadDefaultSettings")
        MenuHelpMain.Text = GetCustomLanguageValue("MenuHelpMain")
        MenuWhatsNew.Text = GetCustomLanguageValue("MenuWhatsNew")
        MenuTipsAndTricks.Text = GetCustomLanguageValue("MenuTipsAndTricks")
        MenuAbout.Text = GetCustomLanguageValue("MenuAbout")

        '*****************************************************************************************************
        'Fix LabelHelp which is controled by the MenuHelp:
        MenuHelp.Text = MenuHelpMain.Text

        '*****************************************************************************************************
        'Fix the settings labels (one for each button). Their text is the same as their controled menu item text:
        LabelSettings.Text = MenuSettings.Text
        ' Each settings label copies its menu item's text, so these lines must follow the menu
        ' block. The chain runs from key to menu item to label, and from there to the checkbox
        ' tooltip below.
        LabelAlwaysOnTop.Text = MenuAlwaysOnTop.Text
        LabelShowTooltips.Text = MenuShowTooltips.Text
        LabelShowButtonInformation.Text = MenuShowButtonInformation.Text
        LabelIncludeColorsInTMFSFiles.Text = MenuIncludeColorsInTMFSFiles.Text
        LabelAskBeforeOverwritingROMFiles.Text = MenuAskBeforeOverwritingROMFiles.Text
        LabelAskBeforeOverwritingUnifiedROMFile.Text = MenuAskBeforeOverwritingUnifiedROMFile.Text
        LabelAskBeforeOverwritingZIPFile.Text = MenuAskBeforeOverwritingZIPFile.Text
        LabelAskBeforeOverwritingFileSelectionsFiles.Text = MenuAskBeforeOverwritingFileSelectionsFiles.Text
        ' The join-button labels follow the same rule as the other settings labels. Their text is
        ' exactly the MenuJoinButtons12, 23 and 123 captions set above.
        LabelJoinButtons12.Text = MenuJoinButtons12.Text
        LabelJoinButtons23.Text = MenuJoinButtons23.Text
        LabelJoinButtons123.Text = MenuJoinButtons123.Text
        LabelLoadSettingsAtStartup.Text = MenuLoadSettingsAtStartup.Text
        LabelLoadMostRecentFileSelectionsFileAtStartup.Text = MenuLoadMostRecentFileSelectionsFileAtStartup.Text
        LabelShowTipsAndTricksAtStartup.Text = MenuShowTipsAndTricksAtStartup.Text

        '*****************************************************************************************************
        'Fix the tooltips for all buttons and panels...
        'Settings tooltips, one for each button and each checkbox:
        ToolTip1.SetToolTip(PictureBoxSettingsMinus, GetCustomLanguageValue("PictureBoxSettingsMinus"))
        ' The minus and plus picture boxes of each section have dedicated tooltip keys. The
        ' checkbox tooltips that follow reuse label text, which is only correct because the labels
        ' were filled above.
        ToolTip1.SetToolTip(PictureBoxSettingsPlus, GetCustomLanguageValue("PictureBoxSettingsPlus"))
        ToolTip1.SetToolTip(CheckBoxAlwaysOnTop, LabelAlwaysOnTop.Text) ' These tooltips just need the same text with the labels on their right...
        ToolTip1.SetToolTip(CheckBoxShowTooltips, LabelShowTooltips.Text)
        ToolTip1.SetToolTip(CheckBoxShowButtonInformation, LabelShowButtonInformation.Text)
        ToolTip1.SetToolTip(CheckBoxIncludeColorsInTMFSFiles, LabelIncludeColorsInTMFSFiles.Text)
        ToolTip1.SetToolTip(CheckBoxLoadSettingsAtStartup, LabelLoadSettingsAtStartup.Text)
        ToolTip1.SetToolTip(CheckBoxLoadMostRecentFileSelectionsFileAtStartup, LabelLoadMostRecentFileSelectionsFileAtStartup.Text)
        ' All the checkbox tooltips below copy the label beside them, so they change whenever the
        ' matching menu key changes. No tooltip key exists for these checkboxes.
        ToolTip1.SetToolTip(CheckBoxShowTipsAndTricksAtStartup, LabelShowTipsAndTricksAtStartup.Text)
        ToolTip1.SetToolTip(CheckBoxAskBeforeOverwritingROMFiles, LabelAskBeforeOverwritingROMFiles.Text)
        ToolTip1.SetToolTip(CheckBoxAskBeforeOverwritingUnifiedROMFile, LabelAskBeforeOverwritingUnifiedROMFile.Text)
        ToolTip1.SetToolTip(CheckBoxAskBeforeOverwritingZIPFile, LabelAskBeforeOverwritingZIPFile.Text)
        ToolTip1.SetToolTip(CheckBoxAskBeforeOverwritingFileSelectionsFiles, LabelAskBeforeOverwritingFileSelectionsFiles.Text)
        ToolTip1.SetToolTip(CheckBoxJoinButtons12, LabelJoinButtons12.Text)
        ToolTip1.SetToolTip(CheckBoxJoinButtons23, LabelJoinButtons23.Text)
        ToolTip1.SetToolTip(CheckBoxJoinButtons123, LabelJoinButtons123.Text)

        'ROM files tooltips...
        ToolTip1.SetToolTip(PictureBoxROMFilesMinus, GetCustomLanguageValue("PictureBoxROMFilesMinus"))
        ' The four file sections (ROM files, unified ROM, ZIP file, external command) share one
        ' button layout, and each section's keys carry its own prefix. A control's tooltip key is
        ' its name, and its information text uses a separate key with "Tag" appended.
        ToolTip1.SetToolTip(PictureBoxROMFilesPlus, GetCustomLanguageValue("PictureBoxROMFilesPlus"))
        ToolTip1.SetToolTip(CheckBoxProtectROMsList, GetCustomLanguageValue("CheckBoxProtectROMsList"))
        ToolTip1.SetToolTip(ButtonSelectROMFiles, GetCustomLanguageValue("ButtonSelectROMFiles"))
        ToolTip1.SetToolTip(ButtonClearROMsList, GetCustomLanguageValue("ButtonClearROMsList"))
        ToolTip1.SetToolTip(ButtonROMsListUndo, GetCustomLanguageValue("ButtonROMsListUndo"))
        ToolTip1.SetToolTip(ButtonROMsListRedo, GetCustomLanguageValue("ButtonROMsListRedo"))
        ToolTip1.SetToolTip(ButtonROMsListExplorer, GetCustomLanguageValue("ButtonROMsListExplorer"))
        ToolTip1.SetToolTip(ButtonROMsListCMD, GetCustomLanguageValue("ButtonROMsListCMD"))
        ToolTip1.SetToolTip(ButtonROMsListBackColor, GetCustomLanguageValue("ButtonROMsListBackColor"))
        ToolTip1.SetToolTip(ButtonROMsListFontColor, GetCustomLanguageValue("ButtonROMsListFontColor"))
        ' The delete, switch and move-row buttons appear only in the ROM list section, because
        ' only that section holds a grid of several rows.
        ToolTip1.SetToolTip(ButtonROMsListDeleteRow, GetCustomLanguageValue("ButtonROMsListDeleteRow"))
        ToolTip1.SetToolTip(ButtonROMsListSwitchRows, GetCustomLanguageValue("ButtonROMsListSwitchRows"))
        ToolTip1.SetToolTip(ButtonROMsListMoveRowsUp, GetCustomLanguageValue("ButtonROMsListMoveRowsUp"))
        ToolTip1.SetToolTip(ButtonROMsListMoveRowsDown, GetCustomLanguageValue("ButtonROMsListMoveRowsDown"))
        ToolTip1.SetToolTip(CheckBoxROMsListGrid, GetCustomLanguageValue("CheckBoxROMsListGrid"))

        'Unified ROM tooltips:
        ToolTip1.SetToolTip(PictureBoxUnifiedROMMinus, GetCustomLanguageValue("PictureBoxUnifiedROMMinus"))
        ' The unified ROM tooltips mirror the ROM list ones and end with three labels for file
        ' name, size in bytes and path, which have no counterpart in the ROM list section.
        ToolTip1.SetToolTip(PictureBoxUnifiedROMPlus, GetCustomLanguageValue("PictureBoxUnifiedROMPlus"))
        ToolTip1.SetToolTip(CheckBoxUnifiedROMLock, GetCustomLanguageValue("CheckBoxUnifiedROMLock"))
        ToolTip1.SetToolTip(ButtonUnifiedROMSelect, GetCustomLanguageValue("ButtonUnifiedROMSelect"))
        ToolTip1.SetToolTip(ButtonUnifiedROMClear, GetCustomLanguageValue("ButtonUnifiedROMClear"))
        ToolTip1.SetToolTip(ButtonUnifiedROMUndo, GetCustomLanguageValue("ButtonUnifiedROMUndo"))
        ToolTip1.SetToolTip(ButtonUnifiedROMRedo, GetCustomLanguageValue("ButtonUnifiedROMRedo"))
        ToolTip1.SetToolTip(ButtonUnifiedROMExplorer, GetCustomLanguageValue("ButtonUnifiedROMExplorer"))
        ToolTip1.SetToolTip(ButtonUnifiedROMCMD, GetCustomLanguageValue("ButtonUnifiedROMCMD"))
        ToolTip1.SetToolTip(ButtonUnifiedROMBackColor, GetCustomLanguageValue("ButtonUnifiedROMBackColor"))
        ToolTip1.SetToolTip(ButtonUnifiedROMFontColor, GetCustomLanguageValue("ButtonUnifiedROMFontColor"))
        ' The filename, size and path labels get tooltips from their own keys, unlike the settings
        ' labels, which copy menu text.
        ToolTip1.SetToolTip(LabelUnifiedROMFilename, GetCustomLanguageValue("LabelUnifiedROMFilename"))
        ToolTip1.SetToolTip(LabelUnifiedROMSizeBytes, GetCustomLanguageValue("LabelUnifiedROMSizeBytes"))
        ToolTip1.SetToolTip(LabelUnifiedROMPath, GetCustomLanguageValue("LabelUnifiedROMPath"))

        'ZIP file tooltips...
        ToolTip1.SetToolTip(PictureBoxZIPFileMinus, GetCustomLanguageValue("PictureBoxZIPFileMinus"))
        ' The ZIP file block repeats the unified ROM pattern control for control, with "ZIPFile"
        ' in place of "UnifiedROM" in every key.
        ToolTip1.SetToolTip(PictureBoxZIPFilePlus, GetCustomLanguageValue("PictureBoxZIPFilePlus"))
        ToolTip1.SetToolTip(CheckBoxZIPFileLock, GetCustomLanguageValue("CheckBoxZIPFileLock"))
        ToolTip1.SetToolTip(ButtonZIPFileSelect, GetCustomLanguageValue("ButtonZIPFileSelect"))
        ToolTip1.SetToolTip(ButtonZIPFileClear, GetCustomLanguageValue("ButtonZIPFileClear"))
        ToolTip1.SetToolTip(ButtonZIPFileUndo, GetCustomLanguageValue("ButtonZIPFileUndo"))
        ToolTip1.SetToolTip(ButtonZIPFileRedo, GetCustomLanguageValue("ButtonZIPFileRedo"))
        ToolTip1.SetToolTip(ButtonZIPFileExplorer, GetCustomLanguageValue("ButtonZIPFileExplorer"))
        ToolTip1.SetToolTip(ButtonZIPFileCMD, GetCustomLanguageValue("ButtonZIPFileCMD"))
        ToolTip1.SetToolTip(ButtonZIPFileBackColor, GetCustomLanguageValue("ButtonZIPFileBackColor"))
        ToolTip1.SetToolTip(ButtonZIPFileFontColor, GetCustomLanguageValue("ButtonZIPFileFontColor"))
        ToolTip1.SetToolTip(LabelZIPFileFilename, GetCustomLanguageValue("LabelZIPFileFilename"))
        ToolTip1.SetToolTip(LabelZIPFileSizeBytes, GetCustomLanguageValue("LabelZIPFileSizeBytes"))
        ToolTip1.SetToolTip(LabelZIPFilePath, GetCustomLanguageValue("LabelZIPFilePath"))

        'External Command tooltips...
        ToolTip1.SetToolTip(PictureBoxExternalCommandMinus, GetCustomLanguageValue("PictureBoxExternalCommandMinus"))
        ' The external command section has a text box instead of the filename, size and path
        ' labels, and its select button uses the SelectPath key rather than Select.
        ToolTip1.SetToolTip(PictureBoxExternalCommandPlus, GetCustomLanguageValue("PictureBoxExternalCommandPlus"))
        ToolTip1.SetToolTip(CheckBoxExternalCommandLock, GetCustomLanguageValue("CheckBoxExternalCommandLock"))
        ToolTip1.SetToolTip(ButtonExternalCommandSelectPath, GetCustomLanguageValue("ButtonExternalCommandSelectPath"))
        ToolTip1.SetToolTip(ButtonExternalCommandClear, GetCustomLanguageValue("ButtonExternalCommandClear"))
        ToolTip1.SetToolTip(ButtonExternalCommandUndo, GetCustomLanguageValue("ButtonExternalCommandUndo"))
        ToolTip1.SetToolTip(ButtonExternalCommandRedo, GetCustomLanguageValue("ButtonExternalCommandRedo"))
        ToolTip1.SetToolTip(ButtonExternalCommandExplorer, GetCustomLanguageValue("ButtonExternalCommandExplorer"))
        ToolTip1.SetToolTip(ButtonExternalCommandCMD, GetCustomLanguageValue("ButtonExternalCommandCMD"))
        ToolTip1.SetToolTip(ButtonExternalCommandBackColor, GetCustomLanguageValue("ButtonExternalCommandBackColor"))
        ToolTip1.SetToolTip(ButtonExternalCommandFontColor, GetCustomLanguageValue("ButtonExternalCommandFontColor"))
        ToolTip1.SetToolTip(TextBoxExternalCommand, GetCustomLanguageValue("TextBoxExternalCommand"))

        'Language tooltips. The LanguageGroupBox has five tooltips:
        ToolTip1.SetToolTip(RadioButtonGreek, MenuGreek.Text)
        ' The language tooltips reuse menu captions, so the Greek, English and custom radio
        ' buttons show exactly what their menu items show, including the custom language name
        ' itself.
        ToolTip1.SetToolTip(RadioButtonEnglish, MenuEnglish.Text)
        ToolTip1.SetToolTip(RadioButtonCustomLanguage, MenuCustomLanguage.Text)
        ' MenuAddCustomLanguage.Text is not assigned anywhere in this method, so this tooltip
        ' takes whatever text that menu item already carries.
        ToolTip1.SetToolTip(ButtonAddCustomLanguage, MenuAddCustomLanguage.Text)
        ' This copies the remove-item caption after its "<0000>" substitution, so the tooltip
        ' already contains the custom language name.
        ToolTip1.SetToolTip(ButtonRemoveCustomLanguage, MenuRemoveCustomLanguage.Text)

        'Action tooltips, one for each button. 
        ToolTip1.SetToolTip(ButtonJoinROMFiles, MenuJoinROMFiles.Text)
        ' The action buttons copy their menu items' captions, and Button12, Button23 and Button123
        ' take the combined-action captions set in the menu block.
        ToolTip1.SetToolTip(ButtonSeparateROMFiles, MenuSeparateROMFiles.Text)
        ToolTip1.SetToolTip(ButtonAddROMInZIPFile, MenuAddROMFilesInZIPFile.Text)
        ToolTip1.SetToolTip(ButtonRunExternalCommand, MenuExecuteExternalCommand.Text)
        ToolTip1.SetToolTip(Button12, MenuAction12.Text)
        ToolTip1.SetToolTip(Button23, MenuAction23.Text)
        ToolTip1.SetToolTip(Button123, MenuAction123.Text)

        'Buttons at the right of the ControlsButtonsPanel:
        ToolTip1.SetToolTip(ButtonOpenSettings, MenuOpenSettings.Text)
        ' The panel buttons reuse menu captions where a matching menu item exists. Only
        ' ButtonMinimize, which has no menu item, needs its own key.
        ToolTip1.SetToolTip(ButtonSaveSettings, MenuSaveSettings.Text)
        ToolTip1.SetToolTip(ButtonLoadSettings, MenuLoadSettings.Text)
        ToolTip1.SetToolTip(ButtonLoadDefaultSettings, MenuLoadDefaultSettings.Text)
        ToolTip1.SetToolTip(ButtonWhatsNew, MenuWhatsNew.Text)
        ToolTip1.SetToolTip(ButtonTipsAndTricks, MenuTipsAndTricks.Text)
        ToolTip1.SetToolTip(ButtonAbout, MenuAbout.Text)
        ToolTip1.SetToolTip(ButtonHelp, MenuHelpMain.Text) 'Not MenuHelp.Text, because MenuHelp is the Help label, not the MenuHelpMain.
        ' ButtonMinimize has no matching menu item, so it is the one tooltip in this block that is
        ' looked up directly.
        ToolTip1.SetToolTip(ButtonMinimize, GetCustomLanguageValue("ButtonMinimize"))
        ToolTip1.SetToolTip(ButtonExit, MenuExit.Text)

        '*****************************************************************************************************
        'Fix the labels that show the information for each control...

        'Some general controls tags:
        PictureBoxTileMixerLogo.Tag = GetCustomLanguageValue("PictureBoxTileMixerLogoTag")
        ' The information text for a control is kept in its Tag as a string from a key ending in
        ' "Tag". The general controls here have no tooltip, only this information text.
        PictureBoxTorreLorLogo.Tag = GetCustomLanguageValue("PictureBoxTorreLorLogoTag")
        TextBoxConsole.Tag = GetCustomLanguageValue("TextBoxConsoleTag")

        'Settings tags:
        PictureBoxSettingsMinus.Tag = GetCustomLanguageValue("PictureBoxSettingsMinusTag")
        ' The settings section's tags come from keys ending in "Tag", while the tooltips above
        ' used the bare control names. Both key sets must exist for each control.
        PictureBoxSettingsPlus.Tag = GetCustomLanguageValue("PictureBoxSettingsPlusTag")
        ' LabelSettings gets its own information key, whereas the per-setting labels further down
        ' copy their checkbox's tag.
        LabelSettings.Tag = GetCustomLanguageValue("LabelSettingsTag")
        CheckBoxAlwaysOnTop.Tag = GetCustomLanguageValue("CheckBoxAlwaysOnTopTag")
        CheckBoxShowTooltips.Tag = GetCustomLanguageValue("CheckBoxShowTooltipsTag")
        CheckBoxShowButtonInformation.Tag = GetCustomLanguageValue("CheckBoxShowButtonInformationTag")
        CheckBoxIncludeColorsInTMFSFiles.Tag = GetCustomLanguageValue("CheckBoxIncludeColorsInTMFSFilesTag")
        CheckBoxLoadSettingsAtStartup.Tag = GetCustomLanguageValue("CheckBoxLoadSettingsAtStartupTag")
        CheckBoxLoadMostRecentFileSelectionsFileAtStartup.Tag = GetCustomLanguageValue("CheckBoxLoadMostRecentFileSelectionsFileAtStartupTag")
        CheckBoxShowTipsAndTricksAtStartup.Tag = GetCustomLanguageValue("CheckBoxShowTipsAndTricksAtStartupTag")
        CheckBoxAskBeforeOverwritingROMFiles.Tag = GetCustomLanguageValue("CheckBoxAskBeforeOverwritingROMFilesTag")
        CheckBoxAskBeforeOverwritingUnifiedROMFile.Tag = GetCustomLanguageValue("CheckBoxAskBeforeOverwritingUnifiedROMFileTag")
        CheckBoxAskBeforeOverwritingZIPFile.Tag = GetCustomLanguageValue("CheckBoxAskBeforeOverwritingZIPFileTag")
        CheckBoxAskBeforeOverwritingFileSelectionsFiles.Tag = GetCustomLanguageValue("CheckBoxAskBeforeOverwritingFileSelectionsFilesTag")
        ' The three join-button checkboxes each have a dedicated information key, although their
        ' captions and tooltips come from the shared menu text.
        CheckBoxJoinButtons12.Tag = GetCustomLanguageValue("CheckBoxJoinButtons12Tag")
        CheckBoxJoinButtons23.Tag = GetCustomLanguageValue("CheckBoxJoinButtons23Tag")
        CheckBoxJoinButtons123.Tag = GetCustomLanguageValue("CheckBoxJoinButtons123Tag")

        'Let's pass the checkboxes tags to the labels next to them:
        LabelAlwaysOnTop.Tag = CheckBoxAlwaysOnTop.Tag
        ' Each settings label copies the tag just given to its checkbox, so the label and the
        ' checkbox carry the same information text. These lines must come after the checkbox tag
        ' block.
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
        ' The join-button labels copy the tags of CheckBoxJoinButtons12, 23 and 123 assigned a few
        ' lines above.
        LabelJoinButtons12.Tag = CheckBoxJoinButtons12.Tag
        LabelJoinButtons23.Tag = CheckBoxJoinButtons23.Tag
        LabelJoinButtons123.Tag = CheckBoxJoinButtons123.Tag

        'ROM files tags...
        PictureBoxROMFilesMinus.Tag = GetCustomLanguageValue("PictureBoxROMFilesMinusTag")
        ' The ROM files tags follow the tooltip block one for one. They add LabelROMFiles and the
        ' grid, which have information text here but no tooltip.
        PictureBoxROMFilesPlus.Tag = GetCustomLanguageValue("PictureBoxROMFilesPlusTag")
        LabelROMFiles.Tag = GetCustomLanguageValue("LabelROMFilesTag")
        CheckBoxProtectROMsList.Tag = GetCustomLanguageValue("CheckBoxProtectROMsListTag")
        ButtonSelectROMFiles.Tag = GetCustomLanguageValue("ButtonSelectROMFilesTag")
        ButtonClearROMsList.Tag = GetCustomLanguageValue("ButtonClearROMsListTag")
        ButtonROMsListUndo.Tag = GetCustomLanguageValue("ButtonROMsListUndoTag")
        ButtonROMsListRedo.Tag = GetCustomLanguageValue("ButtonROMsListRedoTag")
        ButtonROMsListExplorer.Tag = GetCustomLanguageValue("ButtonROMsListExplorerTag")
        ButtonROMsListCMD.Tag = GetCustomLanguageValue("ButtonROMsListCMDTag")
        ButtonROMsListBackColor.Tag = GetCustomLanguageValue("ButtonROMsListBackColorTag")
        ButtonROMsListFontColor.Tag = GetCustomLanguageValue("ButtonROMsListFontColorTag")
        ButtonROMsListDeleteRow.Tag = GetCustomLanguageValue("ButtonROMsListDeleteRowTag")
        ButtonROMsListSwitchRows.Tag = GetCustomLanguageValue("ButtonROMsListSwitchRowsTag")
        ButtonROMsListMoveRowsUp.Tag = GetCustomLanguageValue("ButtonROMsListMoveRowsUpTag")
        ButtonROMsListMoveRowsDown.Tag = GetCustomLanguageValue("ButtonROMsListMoveRowsDownTag")
        CheckBoxROMsListGrid.Tag = GetCustomLanguageValue("CheckBoxROMsListGridTag")
        ' The grid itself carries information text in its Tag, separate from its three column
        ' headers set at the top of the method.
        DataGridViewROMsList.Tag = GetCustomLanguageValue("DataGridViewROMsListTag")

        'Unified ROM tags...
        PictureBoxUnifiedROMMinus.Tag = GetCustomLanguageValue("PictureBoxUnifiedROMMinusTag")
        ' The unified ROM tags repeat that section's controls with "Tag"-suffixed keys, including
        ' the section label, which has no tooltip.
        PictureBoxUnifiedROMPlus.Tag = GetCustomLanguageValue("PictureBoxUnifiedROMPlusTag")
        LabelUnifiedROM.Tag = GetCustomLanguageValue("LabelUnifiedROMTag")
        CheckBoxUnifiedROMLock.Tag = GetCustomLanguageValue("CheckBoxUnifiedROMLockTag")
        ButtonUnifiedROMSelect.Tag = GetCustomLanguageValue("ButtonUnifiedROMSelectTag")
        ButtonUnifiedROMClear.Tag = GetCustomLanguageValue("ButtonUnifiedROMClearTag")
        ButtonUnifiedROMUndo.Tag = GetCustomLanguageValue("ButtonUnifiedROMUndoTag")
        ButtonUnifiedROMRedo.Tag = GetCustomLanguageValue("ButtonUnifiedROMRedoTag")
        ButtonUnifiedROMExplorer.Tag = GetCustomLanguageValue("ButtonUnifiedROMExplorerTag")
        ButtonUnifiedROMCMD.Tag = GetCustomLanguageValue("ButtonUnifiedROMCMDTag")
        ButtonUnifiedROMBackColor.Tag = GetCustomLanguageValue("ButtonUnifiedROMBackColorTag")
        ButtonUnifiedROMFontColor.Tag = GetCustomLanguageValue("ButtonUnifiedROMFontColorTag")
        LabelUnifiedROMFilename.Tag = GetCustomLanguageValue("LabelUnifiedROMFilenameTag")
        LabelUnifiedROMSizeBytes.Tag = GetCustomLanguageValue("LabelUnifiedROMSizeBytesTag")
        LabelUnifiedROMPath.Tag = GetCustomLanguageValue("LabelUnifiedROMPathTag")

        'ZIP file tags...
        PictureBoxZIPFileMinus.Tag = GetCustomLanguageValue("PictureBoxZIPFileMinusTag")
        ' The ZIP file tags mirror the unified ROM tags, with "ZIPFile" in place of "UnifiedROM"
        ' in each key.
        PictureBoxZIPFilePlus.Tag = GetCustomLanguageValue("PictureBoxZIPFilePlusTag")
        LabelZIPFile.Tag = GetCustomLanguageValue("LabelZIPFileTag")
        CheckBoxZIPFileLock.Tag = GetCustomLanguageValue("CheckBoxZIPFileLockTag")
        ButtonZIPFileSelect.Tag = GetCustomLanguageValue("ButtonZIPFileSelectTag")
        ButtonZIPFileClear.Tag = GetCustomLanguageValue("ButtonZIPFileClearTag")
        ButtonZIPFileUndo.Tag = GetCustomLanguageValue("ButtonZIPFileUndoTag")
        ButtonZIPFileRedo.Tag = GetCustomLanguageValue("ButtonZIPFileRedoTag")
        ButtonZIPFileExplorer.Tag = GetCustomLanguageValue("ButtonZIPFileExplorerTag")
        ButtonZIPFileCMD.Tag = GetCustomLanguageValue("ButtonZIPFileCMDTag")
        ButtonZIPFileBackColor.Tag = GetCustomLanguageValue("ButtonZIPFileBackColorTag")
        ButtonZIPFileFontColor.Tag = GetCustomLanguageValue("ButtonZIPFileFontColorTag")
        LabelZIPFileFilename.Tag = GetCustomLanguageValue("LabelZIPFileFilenameTag")
        LabelZIPFileSizeBytes.Tag = GetCustomLanguageValue("LabelZIPFileSizeBytesTag")
        LabelZIPFilePath.Tag = GetCustomLanguageValue("LabelZIPFilePathTag")

        'External Command tags...
        PictureBoxExternalCommandMinus.Tag = GetCustomLanguageValue("PictureBoxExternalCommandMinusTag")
        ' The external command tags end with the text box, matching the tooltip block for this
        ' section.
        PictureBoxExternalCommandPlus.Tag = GetCustomLanguageValue("PictureBoxExternalCommandPlusTag")
        LabelExternalCommand.Tag = GetCustomLanguageValue("LabelExternalCommandTag")
        CheckBoxExternalCommandLock.Tag = GetCustomLanguageValue("CheckBoxExternalCommandLockTag")
        ButtonExternalCommandSelectPath.Tag = GetCustomLanguageValue("ButtonExternalCommandSelectPathTag")
        ButtonExternalCommandClear.Tag = GetCustomLanguageValue("ButtonExternalCommandClearTag")
        ButtonExternalCommandUndo.Tag = GetCustomLanguageValue("ButtonExternalCommandUndoTag")
        ButtonExternalCommandRedo.Tag = GetCustomLanguageValue("ButtonExternalCommandRedoTag")
        ButtonExternalCommandExplorer.Tag = GetCustomLanguageValue("ButtonExternalCommandExplorerTag")
        ButtonExternalCommandCMD.Tag = GetCustomLanguageValue("ButtonExternalCommandCMDTag")
        ButtonExternalCommandBackColor.Tag = GetCustomLanguageValue("ButtonExternalCommandBackColorTag")
        ButtonExternalCommandFontColor.Tag = GetCustomLanguageValue("ButtonExternalCommandFontColorTag")
        TextBoxExternalCommand.Tag = GetCustomLanguageValue("TextBoxExternalCommandTag")

        'Language buttons tags...
        RadioButtonGreek.Tag = GetCustomLanguageValue("RadioButtonGreekTag")
        ' The language radio buttons get dedicated information keys, while their tooltips copied
        ' menu captions.
        RadioButtonEnglish.Tag = GetCustomLanguageValue("RadioButtonEnglishTag")
        RadioButtonCustomLanguage.Tag = GetCustomLanguageValue("RadioButtonCustomLanguageTag")
        ButtonAddCustomLanguage.Tag = GetCustomLanguageValue("ButtonAddCustomLanguageTag")
        ' The same "<0000>" substitution as for the remove menu item puts the custom language name
        ' into this button's information text. For example, "Removes <0000>" becomes "Removes
        ' French" when CustomLanguage is "French".
        ButtonRemoveCustomLanguage.Tag = Replace(GetCustomLanguageValue("ButtonRemoveCustomLanguageTag"), "<0000>", CustomLanguage)

        'Action buttons tags...
        ButtonJoinROMFiles.Tag = GetCustomLanguageValue("ButtonJoinROMFilesTag")
        ' The four single-action buttons have information keys, but the three combined buttons
        ' below reuse their menu captions as tags, so no "Button12Tag"-style keys are read.
        ButtonSeparateROMFiles.Tag = GetCustomLanguageValue("ButtonSeparateROMFilesTag")
        ButtonAddROMInZIPFile.Tag = GetCustomLanguageValue("ButtonAddROMInZIPFileTag")
        ButtonRunExternalCommand.Tag = GetCustomLanguageValue("ButtonRunExternalCommandTag")
        ' The information text for the combined buttons is the same string as their menu caption
        ' and tooltip, all fed by the MenuAction12, 23 and 123 keys.
        Button12.Tag = MenuAction12.Text
        Button23.Tag = MenuAction23.Text
        Button123.Tag = MenuAction123.Text

        'Buttons at the right of the ControlsButtonsPanel tVariant labels:
        ButtonOpenSettings.Tag = GetCustomLanguageValue("ButtonOpenSettingsTag")
        ' Every panel button, ButtonMinimize included, has its own "Tag" key here, even where its
        ' tooltip copied a menu caption.
        ButtonSaveSettings.Tag = GetCustomLanguageValue("ButtonSaveSettingsTag")
        ButtonLoadSettings.Tag = GetCustomLanguageValue("ButtonLoadSettingsTag")
        ButtonLoadDefaultSettings.Tag = GetCustomLanguageValue("ButtonLoadDefaultSettingsTag")
        ButtonWhatsNew.Tag = GetCustomLanguageValue("ButtonWhatsNewTag")
        ButtonTipsAndTricks.Tag = GetCustomLanguageValue("ButtonTipsAndTricksTag")
        ButtonAbout.Tag = GetCustomLanguageValue("ButtonAboutTag")
        ButtonHelp.Tag = GetCustomLanguageValue("ButtonHelpTag")
        ButtonMinimize.Tag = GetCustomLanguageValue("ButtonMinimizeTag")
        ' ButtonExit.Tag is the last tag assigned before ControlInformation.Tag is reset to an
        ' empty string.
        ButtonExit.Tag = GetCustomLanguageValue("ButtonExitTag")

        'Let's clear the ControlInformation label, because maybe he has information for the previous language:
        ControlInformation.Tag = ""

        '*****************************************************************************************************
        'The main menu item: File

        'The Recent File Selections. It also recreates the recent file selection default texts and tooltip:
        RefreshRecentFileSelections()

        'Since it is custom language, it is always the 3rd radio button:
        ButtonRemoveCustomLanguage.Enabled = False
        ' The remove button and its menu item are disabled together every time this method runs,
        ' so neither can be used while the custom language is applied.
        MenuRemoveCustomLanguage.Enabled = False

        '*****************************************************************************************************
        'Fix often used strings:
        DisabledButtonCustomLanguage = GetCustomLanguageValue("DisabledButtonCustomLanguage")
        ' The disabled-button messages are stored in form fields rather than looked up each time,
        ' so they hold custom-language text only after this method has run.
        DisabledButtonBecauseOfJoiningCustomLanguage = GetCustomLanguageValue("DisabledButtonBecauseOfJoiningCustomLanguage")
        DisabledButtonBecauseOfSeparatingCustomLanguage = GetCustomLanguageValue("DisabledButtonBecauseOfSeparatingCustomLanguage")
        DisabledButtonBecauseOfZippingCustomLanguage = GetCustomLanguageValue("DisabledButtonBecauseOfZippingCustomLanguage")
        ' These four Select texts are the sources copied in the block below, so they must be
        ' assigned first. Otherwise the copies would keep the previous language's values.
        DisabledButtonSelectROMFilesCustomLanguage = GetCustomLanguageValue("DisabledButtonSelectROMFilesCustomLanguage")
        DisabledButtonUnifiedROMSelectCustomLanguage = GetCustomLanguageValue("DisabledButtonUnifiedROMSelectCustomLanguage")
        DisabledButtonZIPFileSelectCustomLanguage = GetCustomLanguageValue("DisabledButtonZIPFileSelectCustomLanguage")
        DisabledButtonExternalCommandSelectPathCustomLanguage = GetCustomLanguageValue("DisabledButtonExternalCommandSelectPathCustomLanguage")
        ' As in Greek and English, each lock and colour control of a section gives its Select text.
        DisabledCheckBoxProtectROMsListCustomLanguage = DisabledButtonSelectROMFilesCustomLanguage
        ' The colour and grid controls of the ROM files section reuse the ROM select message. For
        ' example, DisabledButtonROMsListFontColorCustomLanguage ends up equal to
        ' DisabledButtonSelectROMFilesCustomLanguage.
        DisabledButtonROMsListBackColorCustomLanguage = DisabledButtonSelectROMFilesCustomLanguage
        DisabledButtonROMsListFontColorCustomLanguage = DisabledButtonSelectROMFilesCustomLanguage
        DisabledCheckBoxROMsListGridCustomLanguage = DisabledButtonSelectROMFilesCustomLanguage
        ' The unified ROM lock and colour messages all equal
        ' DisabledButtonUnifiedROMSelectCustomLanguage, so changing that one key changes all
        ' three.
        DisabledCheckBoxUnifiedROMLockCustomLanguage = DisabledButtonUnifiedROMSelectCustomLanguage
        DisabledButtonUnifiedROMBackColorCustomLanguage = DisabledButtonUnifiedROMSelectCustomLanguage
        DisabledButtonUnifiedROMFontColorCustomLanguage = DisabledButtonUnifiedROMSelectCustomLanguage
        DisabledCheckBoxZIPFileLockCustomLanguage = DisabledButtonZIPFileSelectCustomLanguage
        DisabledButtonZIPFileBackColorCustomLanguage = DisabledButtonZIPFileSelectCustomLanguage
        DisabledButtonZIPFileFontColorCustomLanguage = DisabledButtonZIPFileSelectCustomLanguage
        ' The external command lock and colour messages copy the SelectPath message, the only
        ' external command source key.
        DisabledCheckBoxExternalCommandLockCustomLanguage = DisabledButtonExternalCommandSelectPathCustomLanguage
        DisabledButtonExternalCommandBackColorCustomLanguage = DisabledButtonExternalCommandSelectPathCustomLanguage
        DisabledButtonExternalCommandFontColorCustomLanguage = DisabledButtonExternalCommandSelectPathCustomLanguage

        '*****************************************************************************************************
        'Refresh the tips and tricks even thought they aren't used yet:
        RegisterTipsAndTricks()

        '*****************************************************************************************************
        'Here we will disable all buttons with default texts at startup, since their default texts are changed.
        DisabledButtonsTextGroupBoxROMFiles()
        ' These refresh calls come after the Disabled fields are stored, so they run with the
        ' custom-language values already in place. They also come before ResumeLayout, so their
        ' changes join the same single layout pass.
        DisabledButtonsTextGroupBoxUnifiedROM()
        DisabledButtonsTextGroupBoxZIPFile()
        DisabledButtonsTextGroupBoxExternalCommand()
        DisabledButtonsInForm()

        ' This pairs with the SuspendLayout at the top and lays the form out once with all the new
        ' text. The language switch and AdjustSettingsLabels run after layout has resumed.
        Me.ResumeLayout()

        '*****************************************************************************************************
        'We are done fixing the labels for the new language. However we need to change the language 
        'variable from GR or EN to the custom language. But since CustomLanguage = "" in the beggining
        'and it is empty at startup, changing the language at the top in settings we will change the
        'language to "" instead of the custom language name.
        ' ==>
        ' At startup, if we have selected to load the most recent file
        ' selections file or a specic file selections file, then the 
        ' AutoLoad will fix the language text correctly, no matter where 
        ' the language is with the settings language (custom, Greek or English).
        ' If we close the program while the settings language is on custom language
        ' or Greek, it will select Greek again with the build it settings language menu
        ' item code, with the Label Process.
        ' ==> However, even though at startup the radio buttons have the custom language
        ' selected, we need to change it here, just in case the user loaded a custom language
        ' fileselections file that isn't the most recent one. In that case, the settings
        ' the selected language will change to Greek, but the radio button that has the custom
        ' language will still stay checked. If we don't fix that error, if the user presses
        ' changes a settings language button, the ComboBoxLanguagePictureBoxSettingsMinusMouseClick
        ' or one of the PictureBoxSettingsPlusMouseClick with the clicked parameter settings label
        ' "LabelLanguage", it will assign to the settings language variable "CustomLanguage", but 
        ' infact, the CustomLanguage will be Greek. We really don't want that.
        If Language <> CustomLanguage Then

            ' Language is switched only when it differs from CustomLanguage. Calling this method
            ' again while the custom language is already active therefore neither reassigns it nor
            ' prints the console message a second time. The switch must stay before
            ' AdjustSettingsLabels below, so that the rebuild sees the new value.
            Language = CustomLanguage
            ' The console line fills the "<0000>" placeholder in the SelectedLanguageIs text with
            ' the language name. For example, "Selected language: <0000>" with "French" becomes
            ' "Selected language: French", written in white with False as the third argument.
            AppendToConsole(Replace(GetCustomLanguageValue("SelectedLanguageIs"), "<0000>", CustomLanguage), "White", False)

        End If

        '*****************************************************************************************************
        'Rebuild the labels for the new language variable (the custom language):
        AdjustSettingsLabels()

    End Sub

#End Region

End Class
