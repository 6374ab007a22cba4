' Switches the main form's visible text to Greek: it sets captions on group boxes, grid column
' headers and menu items, then tooltips through ToolTip1, then the longer help sentences stored in
' each control's Tag. Many assignments copy a text set earlier in the same method, such as menu
' item to label, label to tooltip, and checkbox Tag to label Tag. The order of the blocks is
' therefore a chain of dependencies. The whole update runs between SuspendLayout and ResumeLayout,
' so the form lays itself out once. Afterwards the method refreshes the recent file selections and
' enables the custom-language remove commands. It then records Greek as the current language,
' writing to the console only on a real change, and finally calls AdjustSettingsLabels.
Imports System.IO
Imports System.IO.Compression

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Takes no arguments and returns nothing; it only reads and writes Form1 members. Calling it
    ''' again while Greek is already active reassigns every text but skips the console message,
    ''' because of the Language check near the end.
    ''' </summary>
    Private Sub LanguageIsGreek()
        ' Layout logic is paused while well over a hundred Text, tooltip and Tag values change;
        ' otherwise each caption change on a label or menu item could trigger its own layout pass.
        ' It is paired with the ResumeLayout call further down.
        SuspendLayout()
        ' FixLanguageNames runs before any Greek caption is assigned. Any text it gives to a
        ' control that is also assigned below is replaced by the Greek value, so keep this call
        ' first if its own changes must not win.
        FixLanguageNames()
        '
        'First groupbox
        '
        LabelROMFiles.Text = "Αρχεία ROM"
        '
        'Second grouppbox
        '
        DataGridViewROMsList.Columns(0).HeaderText = "Αρχείο"
        ' The headers are addressed by position (0 above, 1 here, 2 next), so the grid must
        ' already have at least three columns in file, size, path order. Indexing a missing column
        ' throws ArgumentOutOfRangeException, and reordering the columns would put these headers
        ' over the wrong data.
        DataGridViewROMsList.Columns(1).HeaderText = "Μέγεθος (bytes)"
        DataGridViewROMsList.Columns(2).HeaderText = "Διαδρομή"
        LabelUnifiedROM.Text = "Ενοποιημένο αρχείο ROM"
        LabelZIPFile.Text = "Αρχείο ZIP"
        LabelExternalCommand.Text = "Εξωτερική εντολή"
        ' GroupBoxLanguage must get its caption before the settings menu block, because
        ' MenuLanguage copies this caption instead of holding its own literal.
        GroupBoxLanguage.Text = "Γλώσσα"
        '
        'First menu
        '
        MenuFile.Text = "Αρχείο"
        ' MenuClearFileSelections, MenuOpenFileSelections, MenuSaveFileSelections and
        ' RecentFileSelections keep their literals to themselves. From this block only MenuExit is
        ' reused later, as the tooltip of ButtonExit.
        MenuClearFileSelections.Text = "Καθαρισμός επιλογών αρχείων"
        MenuOpenFileSelections.Text = "Άνοιγμα αρχείου επιλογών αρχείων"
        MenuSaveFileSelections.Text = "Αποθήκευση επιλογών αρχείων"
        RecentFileSelections.Text = "Πρόσφατα αρχεία επιλογών αρχείων"
        MenuClearAllRecentFileSelections.Text = "Καθαρισμός πρόσφατων αρχείων επιλογών αρχείων"
        MenuExit.Text = "Έξοδος"
        '
        'Second menu
        '
        MenuAction.Text = "Ενέργειες"
        ' Each action item here is later copied into the tooltip of the matching button. The three
        ' combined items MenuAction12, MenuAction23 and MenuAction123 also become the Tag of
        ' Button12, Button23 and Button123, so one edit here changes menu, tooltip and Tag
        ' together.
        MenuJoinROMFiles.Text = "Ενοποίηση αρχείων ROM"
        MenuSeparateROMFiles.Text = "Διαχωρισμός αρχείου ROM"
        MenuAddROMFilesInZIPFile.Text = "Προσθήκη αρχείων ROM στο αρχείο ZIP"
        MenuExecuteExternalCommand.Text = "Εκτέλεση εξωτερικής εντολής"
        MenuAction12.Text = "Διαχωρισμός αρχείου ROM και προσθήκη αρχείων ROM στο αρχείο ZIP"
        MenuAction23.Text = "Προσθήκη αρχείων ROM στο αρχείο ZIP και εκτέλεση εξωτερικής εντολής"
        MenuAction123.Text = "Διαχωρισμός αρχείου ROM, προσθήκη αρχείων ROM στο αρχείο ZIP και εκτέλεση εξωτερικής εντολής"
        '
        'Third menu
        '
        MenuSettings.Text = "Ρυθμίσεις"
        ' Copies the group box caption set above, so the menu and the group box always show the
        ' same word. Moving this line above the GroupBoxLanguage assignment would copy the
        ' previous language's text.
        MenuLanguage.Text = GroupBoxLanguage.Text
        MenuGreek.Text = "Ελληνικά"
        MenuEnglish.Text = "Αγγλικά / English"
        ' CustomLanguageGreek supplies the caption directly. CustomLanguageFromEnglishToGreek is
        ' called here with "Genitive", and later with "Genitive" again and with "Nominative",
        ' three calls in all. Its result is joined with + to a Greek prefix, so it must yield a
        ' string.
        MenuCustomLanguage.Text = CustomLanguageGreek
        MenuAddCustomLanguage.Text = "Προσθήκη γλώσσας"
        MenuRemoveCustomLanguage.Text = "Αφαίρεση " + CustomLanguageFromEnglishToGreek("Genitive")
        MenuAlwaysOnTop.Text = "Πάντα σε πρώτο πλάνο"
        MenuShowTooltips.Text = "Εμφάνιση tooltips"
        MenuShowButtonInformation.Text = "Εμφάνιση πληροφοριών κουμπιών"
        ' These settings captions are the single source for the settings checkboxes. The label
        ' block below copies each one, and the tooltip block then copies the labels, so one edit
        ' here updates the menu item, the label and the tooltip.
        MenuIncludeColorsInTMFSFiles.Text = "Συμπερίληψη χρωμάτων στα αρχεία επιλογών αρχείων"
        MenuLoadSettingsAtStartup.Text = "Άνοιγμα ρυθμίσεων κατά την έναρξη"
        MenuLoadMostRecentFileSelectionsFileAtStartup.Text = "Άνοιγμα πιο πρόσφατου αρχείου επιλογών αρχείων κατά την έναρξη"
        MenuShowTipsAndTricksAtStartup.Text = "Εμφάνιση συμβουλών κατά την έναρξη"
        ' A doubled quote inside a VB string literal produces one quote character, so the caption
        ' shows the two button names in quotes. The same escaping appears in the tooltips and Tags
        ' further down.
        MenuJoinButtons12.Text = "Συνένωση κουμπιών ""Διαχωρισμός αρχείου"" και ""Προσθήκη στο ZIP"""
        MenuJoinButtons23.Text = "Συνένωση κουμπιών ""Προσθήκη στο ZIP"" και ""Εκτέλεση εντολής"""
        MenuJoinButtons123.Text = "Συνένωση και των τριών παραπάνω κουμπιών"
        MenuAskBeforeOverwritingROMFiles.Text = "Ερώτηση πριν την αντικατάσταση των αρχείων ROM"
        MenuAskBeforeOverwritingUnifiedROMFile.Text = "Ερώτηση πριν την αντικατάσταση των ενοποιημένων αρχείων ROM"
        MenuAskBeforeOverwritingZIPFile.Text = "Ερώτηση πριν την αντικατάσταση των αρχείων ZIP"
        MenuAskBeforeOverwritingFileSelectionsFiles.Text = "Ερώτηση πριν την αντικατάσταση των αρχείων επιλογών αρχείων"
        MenuOpenSettings.Text = "Άνοιγμα αρχείου ρυθμίσεων"
        MenuSaveSettings.Text = "Αποθήκευση ρυθμίσεων"
        MenuLoadSettings.Text = "Φόρτωση ρυθμίσεων"
        MenuLoadDefaultSettings.Text = "Φόρτωση προεπιλεγμένων ρυθμίσεων"
        '
        'Fourth menu
        '
        MenuHelpMain.Text = "Βοήθεια"
        ' Each help-menu caption is reused as the tooltip of the matching button (ButtonWhatsNew,
        ' ButtonTipsAndTricks, ButtonAbout, ButtonHelp). MenuHelpMain is also the source for
        ' MenuHelp, which gets the same caption just below.
        MenuWhatsNew.Text = "Νέα χαρακτηριστικά"
        MenuTipsAndTricks.Text = "Συμβουλές"
        MenuAbout.Text = "Πληροφορίες"
        '
        'Updating some labels
        '
        MenuHelp.Text = MenuHelpMain.Text
        ' Every line in this block reads a menu caption that was set to Greek only moments
        ' earlier. If the block ran before the menus, the labels would keep the previously active
        ' language.
        LabelSettings.Text = MenuSettings.Text
        LabelAlwaysOnTop.Text = MenuAlwaysOnTop.Text
        LabelShowTooltips.Text = MenuShowTooltips.Text
        LabelShowButtonInformation.Text = MenuShowButtonInformation.Text
        LabelIncludeColorsInTMFSFiles.Text = MenuIncludeColorsInTMFSFiles.Text
        LabelAskBeforeOverwritingROMFiles.Text = MenuAskBeforeOverwritingROMFiles.Text
        LabelAskBeforeOverwritingUnifiedROMFile.Text = MenuAskBeforeOverwritingUnifiedROMFile.Text
        LabelAskBeforeOverwritingZIPFile.Text = MenuAskBeforeOverwritingZIPFile.Text
        LabelAskBeforeOverwritingFileSelectionsFiles.Text = MenuAskBeforeOverwritingFileSelectionsFiles.Text
        ' The join-button labels copy the shortened menu captions. Below, the checkbox tooltips
        ' for 12 and 23 use longer literals instead, while the one for 123 copies its label.
        LabelJoinButtons12.Text = MenuJoinButtons12.Text
        LabelJoinButtons23.Text = MenuJoinButtons23.Text
        LabelJoinButtons123.Text = MenuJoinButtons123.Text
        LabelLoadSettingsAtStartup.Text = MenuLoadSettingsAtStartup.Text
        LabelLoadMostRecentFileSelectionsFileAtStartup.Text = MenuLoadMostRecentFileSelectionsFileAtStartup.Text
        LabelShowTipsAndTricksAtStartup.Text = MenuShowTipsAndTricksAtStartup.Text
        '
        'Tooltips
        '
        ToolTip1.SetToolTip(PictureBoxSettingsMinus, "Απόκρυψη ενότητας ρυθμίσεων")
        ' The Minus and Plus picture boxes of each section get complementary hide/show tooltips,
        ' and this pair pattern repeats for the ROM list, unified ROM, ZIP and external command
        ' sections.
        ToolTip1.SetToolTip(PictureBoxSettingsPlus, "Εμφάνιση ενότητας ρυθμίσεων")
        ' From here the checkbox tooltips read the label texts, which came from the menu captions,
        ' so each tooltip is two copies away from its literal. Swapping the label block and this
        ' block would leave tooltips in the prior language.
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
        ' Unlike their neighbours, these two tooltips are literals with the fuller button names.
        ' They differ from LabelJoinButtons12 and LabelJoinButtons23, and editing the menu
        ' captions does not change them.
        ToolTip1.SetToolTip(CheckBoxJoinButtons12, "Συνένωση κουμπιών ""Διαχωρισμός τού ενοποιημένου αρχείου"" και ""Προσθήκη των αρχείων ROM στο αρχείο ZIP""")
        ToolTip1.SetToolTip(CheckBoxJoinButtons23, "Συνένωση κουμπιών ""Προσθήκη των αρχείων ROM στο αρχείο ZIP"" και ""Εκτέλεση της εξωτερικής εντολής""")
        ToolTip1.SetToolTip(CheckBoxJoinButtons123, LabelJoinButtons123.Text)
        ToolTip1.SetToolTip(PictureBoxROMFilesMinus, "Απόκρυψη ενότητας λίστας αρχείων ROM")
        ToolTip1.SetToolTip(PictureBoxROMFilesPlus, "Εμφάνιση ενότητας λίστας αρχείων ROM")
        ToolTip1.SetToolTip(CheckBoxProtectROMsList, "Προστασία λίστας αρχείων ROM")
        ToolTip1.SetToolTip(ButtonSelectROMFiles, "Επιλογή και προσθήκη αρχείων ROM προς ενοποίηση")
        ToolTip1.SetToolTip(ButtonClearROMsList, "Καθαρισμός λίστας αρχείων ROM")
        ToolTip1.SetToolTip(ButtonROMsListUndo, "Αναίρεση τελευταίας αλλαγής επιλεγμένων αρχείων ROM")
        ToolTip1.SetToolTip(ButtonROMsListRedo, "Ακύρωση αναίρεσης τελευταίας αλλαγής επιλεγμένων αρχείων ROM")
        ' The Explorer and CMD tooltip pair recurs for each of the four sections, with only the
        ' target noun changed.
        ToolTip1.SetToolTip(ButtonROMsListExplorer, "Άνοιγμα των διαδρομών αρχείων ROM με τον Windows Explorer")
        ToolTip1.SetToolTip(ButtonROMsListCMD, "Άνοιγμα των διαδρομών αρχείων ROM με το CMD")
        ' The back-colour tooltips describe right click as reversing the colour cycle, and the
        ' font-colour ones describe a black/white choice. Only the wording is set here; the same
        ' pattern repeats for each section.
        ToolTip1.SetToolTip(ButtonROMsListBackColor, "Αλλαγή χρώματος φόντου λίστας αρχείων ROM (δεξί κλικ για ανάποδη φορά)")
        ToolTip1.SetToolTip(ButtonROMsListFontColor, "Αλλαγή χρώματος γραμματοσειράς λίστας αρχείων ROM (μαύρο/λευκό)")
        ToolTip1.SetToolTip(ButtonROMsListDeleteRow, "Αφαίρεση των επιλεγμένων αρχείων ROM από τη λίστα")
        ToolTip1.SetToolTip(ButtonROMsListSwitchRows, "Εναλλαγή δύο αρχείων ROM στη λίστα")
        ToolTip1.SetToolTip(ButtonROMsListMoveRowsUp, "Μετακίνηση όλων των αρχείων ROM στη λίστα προς τα πάνω")
        ToolTip1.SetToolTip(ButtonROMsListMoveRowsDown, "Μετακίνηση όλων των αρχείων ROM στη λίστα προς τα κάτω")
        ToolTip1.SetToolTip(CheckBoxROMsListGrid, "Εμφάνιση/απόκρυψη πλέγματος")
        ToolTip1.SetToolTip(PictureBoxUnifiedROMMinus, "Απόκρυψη ενότητας ενοποιημένου αρχείου")
        ToolTip1.SetToolTip(PictureBoxUnifiedROMPlus, "Εμφάνιση ενότητας ενοποιημένου αρχείου")
        ToolTip1.SetToolTip(CheckBoxUnifiedROMLock, "Προστασία επιλογής ενοποιημένου αρχείου")
        ToolTip1.SetToolTip(ButtonUnifiedROMSelect, "Επιλογή ενοποιημένου αρχείου")
        ToolTip1.SetToolTip(ButtonUnifiedROMClear, "Καθαρισμός επιλογής ενοποιημένου αρχείου")
        ToolTip1.SetToolTip(ButtonUnifiedROMUndo, "Αναίρεση τελευταίας αλλαγής τής επιλογής ενοποιημένου αρχείου")
        ToolTip1.SetToolTip(ButtonUnifiedROMRedo, "Ακύρωση αναίρεσης τελευταίας αλλαγής τής επιλογής ενοποιημένου αρχείου")
        ToolTip1.SetToolTip(ButtonUnifiedROMExplorer, "Άνοιγμα της διαδρομής τού ενοποιημένου αρχείου με τον Windows Explorer")
        ToolTip1.SetToolTip(ButtonUnifiedROMCMD, "Άνοιγμα της διαδρομής τού ενοποιημένου αρχείου με το CMD")
        ToolTip1.SetToolTip(ButtonUnifiedROMBackColor, "Αλλαγή χρώματος φόντου πεδίου τού ενοποιημένου αρχείου (δεξί κλικ για ανάποδη φορά)")
        ToolTip1.SetToolTip(ButtonUnifiedROMFontColor, "Αλλαγή χρώματος γραμματοσειράς πεδίου τού ενοποιημένου αρχείου (μαύρο/λευκό)")
        ' The filename, size and path labels of the unified ROM section get tooltips naming the
        ' field. The ZIP section below follows the same three-label pattern.
        ToolTip1.SetToolTip(LabelUnifiedROMFilename, "Όνομα ενοποιημένου αρχείου")
        ToolTip1.SetToolTip(LabelUnifiedROMSizeBytes, "Μέγεθος ενοποιημένου αρχείου (σε bytes)")
        ToolTip1.SetToolTip(LabelUnifiedROMPath, "Διαδρομή ενοποιημένου αρχείου")
        ToolTip1.SetToolTip(PictureBoxZIPFileMinus, "Απόκρυψη ενότητας αρχείου ZIP")
        ToolTip1.SetToolTip(PictureBoxZIPFilePlus, "Εμφάνιση ενότητας αρχείου ZIP")
        ToolTip1.SetToolTip(CheckBoxZIPFileLock, "Προστασία επιλογής αρχείου ZIP")
        ToolTip1.SetToolTip(ButtonZIPFileSelect, "Επιλογή αρχείου ZIP")
        ToolTip1.SetToolTip(ButtonZIPFileClear, "Καθαρισμός επιλογής αρχείου ZIP")
        ToolTip1.SetToolTip(ButtonZIPFileUndo, "Αναίρεση τελευταίας αλλαγής τής επιλογής αρχείου ZIP")
        ToolTip1.SetToolTip(ButtonZIPFileRedo, "Ακύρωση αναίρεσης τελευταίας αλλαγής τής επιλογής αρχείου ZIP")
        ToolTip1.SetToolTip(ButtonZIPFileExplorer, "Άνοιγμα της διαδρομής τού αρχείου ZIP με τον Windows Explorer")
        ToolTip1.SetToolTip(ButtonZIPFileCMD, "Άνοιγμα της διαδρομής τού αρχείου ZIP με το CMD")
        ToolTip1.SetToolTip(ButtonZIPFileBackColor, "Αλλαγή χρώματος φόντου πεδίου τού αρχείου ZIP (δεξί κλικ για ανάποδη φορά)")
        ToolTip1.SetToolTip(ButtonZIPFileFontColor, "Αλλαγή χρώματος γραμματοσειράς πεδίου τού αρχείου ZIP (μαύρο/λευκό)")
        ToolTip1.SetToolTip(LabelZIPFileFilename, "Όνομα αρχείου ZIP")
        ToolTip1.SetToolTip(LabelZIPFileSizeBytes, "Μέγεθος αρχείου ZIP (σε bytes)")
        ToolTip1.SetToolTip(LabelZIPFilePath, "Διαδρομή αρχείου ZIP")
        ToolTip1.SetToolTip(PictureBoxExternalCommandMinus, "Απόκρυψη ενότητας εξωτερικής εντολής")
        ToolTip1.SetToolTip(PictureBoxExternalCommandPlus, "Εμφάνιση ενότητας εξωτερικής εντολής")
        ToolTip1.SetToolTip(CheckBoxExternalCommandLock, "Προστασία πεδίου εξωτερικής εντολής")
        ToolTip1.SetToolTip(ButtonExternalCommandSelectPath, "Επιλογή αρχείου για συμπλήρωση του πεδίου εξωτερικής εντολής")
        ToolTip1.SetToolTip(ButtonExternalCommandClear, "Καθαρισμός πεδίου εξωτερικής εντολής")
        ToolTip1.SetToolTip(ButtonExternalCommandUndo, "Αναίρεση τελευταίας αλλαγής τού πεδίου εξωτερικής εντολής")
        ToolTip1.SetToolTip(ButtonExternalCommandRedo, "Ακύρωση αναίρεσης τελευταίας αλλαγής τού πεδίου εξωτερικής εντολής")
        ToolTip1.SetToolTip(ButtonExternalCommandExplorer, "Άνοιγμα της συμπεριλαμβανόμενης διαδρομής με τον Windows Explorer")
        ToolTip1.SetToolTip(ButtonExternalCommandCMD, "Άνοιγμα της συμπεριλαμβανόμενης διαδρομής με το CMD")
        ToolTip1.SetToolTip(ButtonExternalCommandBackColor, "Αλλαγή χρώματος φόντου πεδίου εξωτερικής εντολής (δεξί κλικ για ανάποδη φορά)")
        ToolTip1.SetToolTip(ButtonExternalCommandFontColor, "Αλλαγή χρώματος γραμματοσειράς πεδίου εξωτερικής εντολής (μαύρο/λευκό)")
        ' The external command box has its own literal. From here on, every language and action
        ' control reuses a menu caption set earlier, so menus and buttons stay worded alike.
        ToolTip1.SetToolTip(TextBoxExternalCommand, "Εξωτερική εντολή προς εκτέλεση (π.χ. για έναρξη του emulator)")
        ToolTip1.SetToolTip(RadioButtonGreek, MenuGreek.Text)
        ToolTip1.SetToolTip(RadioButtonEnglish, MenuEnglish.Text)
        ToolTip1.SetToolTip(RadioButtonCustomLanguage, MenuCustomLanguage.Text)
        ToolTip1.SetToolTip(ButtonAddCustomLanguage, MenuAddCustomLanguage.Text)
        ToolTip1.SetToolTip(ButtonRemoveCustomLanguage, MenuRemoveCustomLanguage.Text)
        ' ButtonAddROMInZIPFile takes its text from MenuAddROMFilesInZIPFile. The names are not
        ' symmetrical, so match pairs by purpose when adding a new action.
        ToolTip1.SetToolTip(ButtonJoinROMFiles, MenuJoinROMFiles.Text)
        ToolTip1.SetToolTip(ButtonSeparateROMFiles, MenuSeparateROMFiles.Text)
        ToolTip1.SetToolTip(ButtonAddROMInZIPFile, MenuAddROMFilesInZIPFile.Text)
        ToolTip1.SetToolTip(ButtonRunExternalCommand, MenuExecuteExternalCommand.Text)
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
        ' ButtonMinimize has no menu counterpart, so of the two window buttons it alone gets a
        ' literal tooltip; ButtonExit reuses MenuExit.
        ToolTip1.SetToolTip(ButtonMinimize, "Ελαχιστοποίηση παραθύρου")
        ToolTip1.SetToolTip(ButtonExit, MenuExit.Text)
        '
        'TMTags
        '
        PictureBoxTileMixerLogo.Tag = "Το " + My.Application.Info.AssemblyName + " είναι ένα πρόγραμμα που ενώνει και χωρίζει δύο ή περισσότερα αρχεία ROM που αφορούν σε κοινά δεδομένα."
        ' Tag is an Object property, and from here each control stores a longer explanatory
        ' sentence in it. The product name in the logo Tag above, and in the ButtonAbout,
        ' ButtonHelp and ButtonExit Tags, is read from My.Application.Info.AssemblyName at run
        ' time, so renaming the assembly needs no change here.
        PictureBoxTorreLorLogo.Tag = "Επισκευθείτε την TorreLor για περισσότερα προγράμματα και ελληνικές μεταφράσεις παιχνιδιών."
        TextBoxConsole.Tag = "Στην κονσόλα θα μπορείτε να βλέπετε τις ενέργειές σας και τυχόν μηνύματα σφαλμάτων."
        PictureBoxSettingsMinus.Tag = "Μπορείτε να κρύψετε την ενότητα ρυθμίσεων εάν θεωρείτε ότι δεν πρόκειται να αλλάξετε κάποια."
        PictureBoxSettingsPlus.Tag = "Επανεμφάνιση της ενότητας ρυθμίσεων."
        LabelSettings.Tag = "Κάνοντας κλικ εδώ μπορείτε να κρύβετε και να επανεμφανίζετε την ενότητα ρυθμίσεων."
        CheckBoxAlwaysOnTop.Tag = "Μπορείτε να έχετε το παράθυρο πάντα σε πρώτο πλάνο και ορατό."
        CheckBoxShowTooltips.Tag = "Μπορείτε να βλέπετε επεξηγηματικά tooltips σε κάθε στοιχείο τής φόρμας."
        CheckBoxShowButtonInformation.Tag = "Μπορείτε να βλέπετε επεξηγηματικά σχόλια για κάθε στοιχείο τής φόρμας και να γνωρίζετε τον λόγο που κάποια είναι απενεργοποιημένα."
        CheckBoxIncludeColorsInTMFSFiles.Tag = "Μπορείτε να επαναφέρετε τα χρώματα των πεδίων όταν φορτώνετε αρχεία επιλογών αρχείων, ή να τα αφήνετε ως έχουν."
        CheckBoxLoadSettingsAtStartup.Tag = "Κάθε φορά που ξεκινάτε το πρόγραμμα θα φορτώνετε τις ρυθμίσεις που έχετε αποθηκεύσει."
        CheckBoxLoadMostRecentFileSelectionsFileAtStartup.Tag = "Κάθε φορά που ξεκινάτε το πρόγραμμα θα επαναφέρετε το πιο πρόσφατο αρχείο επιλογών αρχείων, ώστε να συνεχίζετε ό,τι κάνατε."
        CheckBoxShowTipsAndTricksAtStartup.Tag = "Κάθε φορά που ξεκινάτε το πρόγραμμα θα βλέπετε μία συμβουλή στην κονσόλα."
        CheckBoxAskBeforeOverwritingROMFiles.Tag = "Μπορείτε να εξοικονομείτε χρόνο εάν είστε σίγουροι ότι θέλετε πάντα να αντικαθιστάτε τα αρχεία ROM."
        CheckBoxAskBeforeOverwritingUnifiedROMFile.Tag = "Μπορείτε να εξοικονομείτε χρόνο εάν είστε σίγουροι ότι θέλετε πάντα να αντικαθιστάτε το ενοποιημένο αρχείο ROM."
        CheckBoxAskBeforeOverwritingZIPFile.Tag = "Μπορείτε να εξοικονομείτε χρόνο εάν είστε σίγουροι ότι θέλετε πάντα να αντικαθιστάτε το αρχείο ZIP."
        CheckBoxAskBeforeOverwritingFileSelectionsFiles.Tag = "Μπορείτε να εξοικονομείτε χρόνο εάν είστε σίγουροι ότι θέλετε πάντα να αντικαθιστάτε τα αρχεία επιλογών αρχείων."
        CheckBoxJoinButtons12.Tag = "Μπορείτε να συνενώσετε τα κουμπιά ""Διαχωρισμός τού ενοποιημένου αρχείου"" και ""Προσθήκη των αρχείων ROM στο αρχείο ZIP"" εάν είναι εφικτό."
        CheckBoxJoinButtons23.Tag = "Μπορείτε να συνενώσετε τα κουμπιά ""Προσθήκη των αρχείων ROM στο αρχείο ZIP"" και ""Εκτέλεση της εξωτερικής εντολής"" εάν είναι εφικτό."
        ' This Greek text says the three-button setting takes precedence over the two pairwise
        ' join settings while they still apply. Keep the wording in step with how the join
        ' settings actually combine.
        CheckBoxJoinButtons123.Tag = "Μπορείτε να συνενώσετε και τα τρία παραπάνω κουμπιά εάν είναι εφικτό. Η ρύθμιση αυτή υπερισχύει των παραπάνω, αλλά κι αυτές ισχύουν."
        '
        'Checkboxes' labels
        '
        LabelAlwaysOnTop.Tag = CheckBoxAlwaysOnTop.Tag
        ' Each label Tag receives the same string object as its checkbox Tag. If this block ran
        ' before the checkbox Tags above, it would copy the previous language's help text.
        ' Assigning a new string to a checkbox Tag later does not update its label.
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
        ' The ROM list section's help texts start here. The Minus, Plus and clickable-label trio
        ' repeats for the unified ROM, ZIP and external command sections.
        PictureBoxROMFilesMinus.Tag = "Μπορείτε να κρύψετε την ενότητα λίστας αρχείων ROM εάν θεωρείτε ότι δεν πρόκειται να την αλλάξετε."
        PictureBoxROMFilesPlus.Tag = "Επανεμφάνιση της ενότητας λίστας αρχείων ROM."
        LabelROMFiles.Tag = "Κάνοντας κλικ εδώ μπορείτε να κρύβετε και να επανεμφανίζετε την ενότητα λίστας αρχείων ROM."
        CheckBoxProtectROMsList.Tag = "Επιλέγοντας την προστασία λίστας αρχείων ROM, απενεργοποιείτε τα κουμπιά για να αποφύγετε τυχόν λάθη."
        ButtonSelectROMFiles.Tag = "Επιλέξτε αρχεία ROM από τον υπολογιστή σας. Στην περίπτωση που θέλετε να ξεχωρίσετε ένα ενοποιημένο αρχείο, δεν χρειάζεται να είναι υπαρκτά."
        ButtonClearROMsList.Tag = "Καθαρισμός τής λίστας αρχείων ROM."
        ButtonROMsListUndo.Tag = "Αναίρεση της τελευταίας αλλαγής στη λίστα αρχείων ROM."
        ButtonROMsListRedo.Tag = "Ακύρωση της αναίρεσης της τελευταίας αλλαγής στη λίστα αρχείων ROM."
        ButtonROMsListExplorer.Tag = "Άνοιγμα των φακέλων των αρχείων ROM τής λίστας με τον Windows Explorer."
        ButtonROMsListCMD.Tag = "Άνοιγμα των φακέλων των αρχείων ROM τής λίστας με το CMD."
        ButtonROMsListBackColor.Tag = "Επιλογή χρώματος φόντου με κυκλική εναλλαγή. Με δεξί κλικ τα χρώματα εναλλάσσονται με αντίστροφη φορά."
        ButtonROMsListFontColor.Tag = "Αλλαγή χρώματος γραμματοσειράς λίστας αρχείων ROM (μαύρο/λευκό)."
        ButtonROMsListDeleteRow.Tag = "Διαγραφή των επιλεγμένων γραμμών από τη λίστα αρχείων ROM."
        ButtonROMsListSwitchRows.Tag = "Εναλλαγή δύο αρχείων ROM. Εάν η λίστα περιέχει περισσότερα αρχεία, πρέπει να επιλέξετε δύο."
        ButtonROMsListMoveRowsUp.Tag = "Μετακίνηση όλων των αρχείων ROM στη λίστα προς τα πάνω."
        ButtonROMsListMoveRowsDown.Tag = "Μετακίνηση όλων των αρχείων ROM στη λίστα προς τα κάτω."
        CheckBoxROMsListGrid.Tag = "Εμφάνιση/απόκρυψη πλέγματος στη λίστας αρχείων ROM."
        ' The grid's Tag covers both roles of the list: the files to be joined, and the files
        ' produced when the unified file is split.
        DataGridViewROMsList.Tag = "Λίστα αρχείων ROM που θα ενοποιηθούν, ή που θα δημιουργηθούν κατά τον διαχωρισμό τού ενοποιημένου αρχείου."
        PictureBoxUnifiedROMMinus.Tag = "Μπορείτε να κρύψετε την ενότητα ενοποιημένου αρχείου εάν θεωρείτε ότι δεν πρόκειται να τo αλλάξετε."
        PictureBoxUnifiedROMPlus.Tag = "Επανεμφάνιση της ενότητας ενοποιημένου αρχείου."
        LabelUnifiedROM.Tag = "Κάνοντας κλικ εδώ μπορείτε να κρύβετε και να επανεμφανίζετε την ενότητα ενοποιημένου αρχείου."
        CheckBoxUnifiedROMLock.Tag = "Επιλέγοντας την προστασία των πεδίων τού ενοποιημένου αρχείου, απενεργοποιείτε τα κουμπιά για να αποφύγετε τυχόν λάθη."
        ButtonUnifiedROMSelect.Tag = "Επιλέξτε τό ενοποιημένο αρχείο ROM από τον υπολογιστή σας. Στην περίπτωση που θέλετε να ενοποιήσετε αρχεία, δεν χρειάζεται να είναι υπαρκτό."
        ButtonUnifiedROMClear.Tag = "Καθαρισμός των πεδίων τού ενοποιημένου αρχείου ROM."
        ButtonUnifiedROMUndo.Tag = "Αναίρεση της τελευταίας αλλαγής στα πεδία τού ενοποιημένου αρχείου ROM."
        ButtonUnifiedROMRedo.Tag = "Ακύρωση της αναίρεσης της τελευταίας αλλαγής στα πεδία τού ενοποιημένου αρχείου ROM."
        ButtonUnifiedROMExplorer.Tag = "Άνοιγμα του φακέλου τού ενοποιημένου αρχείου ROM με τον Windows Explorer."
        ButtonUnifiedROMCMD.Tag = "Άνοιγμα του φακέλου τού ενοποιημένου αρχείου ROM με το CMD."
        ' Reuses the ROM list's back-colour Tag, as the ZIP and external command buttons do below.
        ' This line must stay after ButtonROMsListBackColor.Tag is set, and changing that one text
        ' changes all four.
        ButtonUnifiedROMBackColor.Tag = ButtonROMsListBackColor.Tag
        ButtonUnifiedROMFontColor.Tag = "Αλλαγή χρώματος γραμματοσειράς των πεδίων τού ενοποιημένου αρχείου ROM (μαύρο/λευκό)."
        LabelUnifiedROMFilename.Tag = "Όνομα ενοποιημένου αρχείου."
        LabelUnifiedROMSizeBytes.Tag = "Μέγεθος ενοποιημένου αρχείου (σε bytes)."
        LabelUnifiedROMPath.Tag = "Διαδρομή ενοποιημένου αρχείου."
        PictureBoxZIPFileMinus.Tag = "Μπορείτε να κρύψετε την ενότητα αρχείου ZIP εάν θεωρείτε ότι δεν πρόκειται να τo αλλάξετε."
        PictureBoxZIPFilePlus.Tag = "Επανεμφάνιση της ενότητας αρχείου ZIP."
        LabelZIPFile.Tag = "Κάνοντας κλικ εδώ μπορείτε να κρύβετε και να επανεμφανίζετε την ενότητα αρχείου ZIP."
        CheckBoxZIPFileLock.Tag = "Επιλέγοντας την προστασία των πεδίων τού αρχείου ZIP, απενεργοποιείτε τα κουμπιά για να αποφύγετε τυχόν λάθη."
        ButtonZIPFileSelect.Tag = "Επιλέξτε τό αρχείο ZIP από τον υπολογιστή σας. Στην περίπτωση που δεν υπάρχει, θα δημιουργηθεί κατά την τελική διαδικασία."
        ButtonZIPFileClear.Tag = "Καθαρισμός των πεδίων τού αρχείου ZIP."
        ButtonZIPFileUndo.Tag = "Αναίρεση της τελευταίας αλλαγής στα πεδία τού αρχείου ZIP."
        ButtonZIPFileRedo.Tag = "Ακύρωση της αναίρεσης της τελευταίας αλλαγής στα πεδία τού αρχείου ZIP."
        ButtonZIPFileExplorer.Tag = "Άνοιγμα του φακέλου τού αρχείου ZIP με τον Windows Explorer."
        ButtonZIPFileCMD.Tag = "Άνοιγμα του φακέλου τού αρχείου ZIP με το CMD"
        ButtonZIPFileBackColor.Tag = ButtonROMsListBackColor.Tag
        ButtonZIPFileFontColor.Tag = "Αλλαγή χρώματος γραμματοσειράς των πεδίων τού αρχείου ZIP (μαύρο/λευκό)."
        LabelZIPFileFilename.Tag = "Όνομα αρχείου ZIP."
        LabelZIPFileSizeBytes.Tag = "Μέγεθος αρχείου ZIP (σε bytes)."
        LabelZIPFilePath.Tag = "Διαδρομή αρχείου ZIP."
        PictureBoxExternalCommandMinus.Tag = "Μπορείτε να κρύψετε την ενότητα εξωτερικής εντολής εάν θεωρείτε ότι δεν πρόκειται να την αλλάξετε."
        PictureBoxExternalCommandPlus.Tag = "Επανεμφάνιση της ενότητας εξωτερικής εντολής."
        LabelExternalCommand.Tag = "Κάνοντας κλικ εδώ μπορείτε να κρύβετε και να επανεμφανίζετε την ενότητα εξωτερικής εντολής."
        CheckBoxExternalCommandLock.Tag = "Επιλέγοντας την προστασία τού πεδίου εξωτερικής εντολής, απενεργοποιείτε τα κουμπιά για να αποφύγετε τυχόν λάθη."
        ButtonExternalCommandSelectPath.Tag = "Επιλέγοντας κάποιο αρχείο από τον υπολογιστή σας, θα συμπληρώσετε την πλήρη διαδρομή στο πεδίο εξωτερικής εντολής."
        ButtonExternalCommandClear.Tag = "Καθαρισμός τού πεδίου εξωτερικής εντολής."
        ButtonExternalCommandUndo.Tag = "Αναίρεση της τελευταίας αλλαγής στο πεδίο εξωτερικής εντολής."
        ButtonExternalCommandRedo.Tag = "Ακύρωση της αναίρεσης της τελευταίας αλλαγής στο πεδίο εξωτερικής εντολής."
        ButtonExternalCommandExplorer.Tag = "Άνοιγμα του φακέλου τής συμπεριλαμβανόμενης διαδρομής με τον Windows Explorer."
        ButtonExternalCommandCMD.Tag = "Άνοιγμα του φακέλου τής συμπεριλαμβανόμενης διαδρομής με το CMD."
        ButtonExternalCommandBackColor.Tag = ButtonROMsListBackColor.Tag
        ButtonExternalCommandFontColor.Tag = "Αλλαγή χρώματος γραμματοσειράς τού πεδίου εξωτερικής εντολής (μαύρο/λευκό)."
        ' Backslashes are literal in VB strings, so the example paths need no escaping. The text
        ' asks for the full path to be part of the command.
        TextBoxExternalCommand.Tag = "Εξωτερική εντολή, χρειάζεται να περιλαμβάνει την πλήρη διαδρομή. Π.χ. C:\Romhacking\Willow.bat ή C:\Romhacking\mame willow -video gdi."
        RadioButtonGreek.Tag = "Αλλαγή γλώσσας σε Ελληνικά."
        RadioButtonEnglish.Tag = "Αλλαγή γλώσσας σε Αγγλικά."
        ' The help text is built at run time from the custom language name requested in the
        ' "Nominative" form. ButtonRemoveCustomLanguage.Tag and MenuRemoveCustomLanguage instead
        ' use "Genitive" after their Greek prefixes.
        RadioButtonCustomLanguage.Tag = "Αλλαγή γλώσσας σε " + CustomLanguageFromEnglishToGreek("Nominative")
        ButtonAddCustomLanguage.Tag = "Προσθήκη γλώσσας από αρχείο."
        ButtonRemoveCustomLanguage.Tag = "Αφαίρεση γλώσσας " + CustomLanguageFromEnglishToGreek("Genitive") + "."
        ButtonJoinROMFiles.Tag = "Ενοποίηση των αρχείων ROM."
        ButtonSeparateROMFiles.Tag = "Διαχωρισμός τού ενοποιημένου αρχείου."
        ButtonAddROMInZIPFile.Tag = "Προσθήκη των αρχείων ROM στο αρχείο ZIP."
        ButtonRunExternalCommand.Tag = "Εκτέλεση της εξωτερικής εντολής."
        ' The combined buttons take their Tag from the menu caption, the same string already used
        ' as their tooltip, so these three have no separate longer help sentence.
        Button12.Tag = MenuAction12.Text
        Button23.Tag = MenuAction23.Text
        Button123.Tag = MenuAction123.Text
        ButtonOpenSettings.Tag = "Άνοιγμα του αρχείου ρυθμίσεων με το Σημειωματάριο."
        ButtonSaveSettings.Tag = "Αποθήκευση των τρεχουσών ρυθμίσεων."
        ButtonLoadSettings.Tag = "Φόρτωση των αποθηκευμένων ρυθμίσεων."
        ButtonLoadDefaultSettings.Tag = "Φόρτωση των προεπιλεγμένων ρυθμίσεων."
        ButtonWhatsNew.Tag = "Ιστορικό εκδόσεων και νέα χαρακτηριστικά."
        ButtonTipsAndTricks.Tag = "Εμφάνιση συμβουλών και τεχνασμάτων."
        ' As in ButtonHelp and ButtonExit, the assembly name is spliced between Greek words with
        ' +, and a period is added after it.
        ButtonAbout.Tag = "Πληροφορίες για το " + My.Application.Info.AssemblyName + "."
        ButtonHelp.Tag = "Βοήθεια για το " + My.Application.Info.AssemblyName + "."
        ButtonMinimize.Tag = "Ελαχιστοποίηση του παραθύρου."
        ButtonExit.Tag = "Κλείσιμο του " + My.Application.Info.AssemblyName + "."
        ' ControlInformation is the only control whose Tag is set to an empty string rather than a
        ' Greek sentence.
        ControlInformation.Tag = ""
        '
        'Refreshing recent file selections
        '
        RefreshRecentFileSelections()
        ' Both remove-custom-language commands are enabled every time Greek is applied, after
        ' RefreshRecentFileSelections has run with the new captions already in place.
        ButtonRemoveCustomLanguage.Enabled = True
        MenuRemoveCustomLanguage.Enabled = True
        ' ResumeLayout without an argument performs the pending layout now, once, after every
        ' caption has its final length.
        ResumeLayout()
        ' Language is compared and written only here. A repeat call while Greek is active updates
        ' all texts but logs nothing. AdjustSettingsLabels runs after this block, outside the
        ' check, so it runs on every call and sees Language already equal to "Greek".
        If Language <> "Greek" Then
            Language = "Greek"
            ' AppendToConsole receives the Greek notice, the colour name "White" and False. The
            ' message is written only on an actual switch, for example from English to Greek, and
            ' not when Greek is chosen again.
            AppendToConsole("Η επιλεγμένη γλώσσα είναι Ελληνικά", "White", False)
        End If
        '
        'Checkboxes' labels
        '
        AdjustSettingsLabels()
    End Sub
End Class
