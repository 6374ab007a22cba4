' Holds the main form's shared state and runs its startup sequence. Field initializers build the
' registry and settings paths, empty undo histories and English and Greek tooltip texts for
' disabled buttons, running in declaration order when the form is constructed. The Load handler
' suspends layout, then sets the title and version and positions controls. It loads startup
' settings and then either saved or default settings, seeds each undo history with a first step
' and applies the disabled-button texts. It tries the recent file selections in menu order until
' one loads, places the chain buttons and applies the chosen language, then centers the form and
' resumes layout.
Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ' Global variables
    Friend LanguagesSubdirectory As String = "Languages"
    Friend ImagesSubdirectory As String = "Images"
    ''' <summary>
    ''' Holds a string built from the application's company and assembly names, in the form
    ''' HKEY_CURRENT_USER\Software\&lt;company&gt;\&lt;assembly&gt;. The three paths below each
    ''' append one subkey to it, such as \Recent file selections.
    ''' </summary>
    Friend RegistryPath As Object = "HKEY_CURRENT_USER\Software\" & My.Application.Info.CompanyName & "\" & My.Application.Info.AssemblyName
    Friend RegistryPathRecentFileSelections As Object = RegistryPath & "\Recent file selections"
    Friend RegistryPathTipsAndTricks As Object = RegistryPath & "\Tips and tricks"
    ''' <summary>
    ''' Built from LanguagesSubdirectory, which must stay declared above this line. Field
    ''' initializers run in declaration order, so a later declaration would still be Nothing here
    ''' and the path would end in a bare backslash.
    ''' </summary>
    Friend RegistryPathLanguages As Object = RegistryPath & "\" & LanguagesSubdirectory
    Friend CustomLanguage As String = ""
    Friend CustomLanguageGreek As String = ""
    Friend CustomLanguageEnglish As String = ""
    ''' <summary>
    ''' Declared with upper bound 20, so the array holds 21 slots, indexes 0 through 20.
    ''' </summary>
    Friend RecentFileSelectionsList(20) As String
    Friend ActionFlag As Int32 = 0
    Friend NextActionFlag As Boolean = False
    ' The chain that Button12, Button23 or Button123 started: 12, 23 or 123.
    Friend NextActionChain As Int32 = 0
    ''' <summary>
    ''' This GetSystemMetrics call with index 32 and the two taskbar helpers below run once, when
    ''' the form is constructed and before InitializeComponent. Nothing in this file refreshes their
    ''' results afterwards.
    ''' </summary>
    Friend BorderThickness As Int32 = GetSystemMetrics(32)
    Friend TaskbarHeight As Int32 = GetTaskbarHeight()
    Friend TaskbarPosition As String = GetTaskbarPosition()
    Friend GroupBoxROMFilesHeightMinusDataGridViewROMsListHeight As Int32 = 56
    Friend SettingsFileFilename As String = "Settings.ini"
    ''' <summary>
    ''' Places the settings file beside the executable: an executable in C:\Tools gives
    ''' C:\Tools\Settings.ini. This depends on SettingsFileFilename being declared above.
    ''' </summary>
    Friend SettingsFileFullPath As String = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & SettingsFileFilename
    Friend AlreadyChangingFlag As Boolean = False
    ''' <summary>
    ''' Separator character; Form1_Load seeds the first undo step of three of the histories with two
    ''' of these and nothing else.
    ''' </summary>
    Friend Delimiter As String = "*"
    Friend Delimiter2 As String = "|"
    ''' <summary>
    ''' Each undo history starts as a one-slot array (upper bound 0) with its index at 0. Form1_Load
    ''' fills slot 0 with the starting step, so after loading that slot holds a string rather than
    ''' Nothing.
    ''' </summary>
    Friend UndoROMsList(0) As String
    Friend UndoROMsListIndex As Int32 = 0
    Friend ROMsListNewActionFlag As Boolean = False
    Friend UndoUnifiedROM(0) As String
    Friend UndoUnifiedROMIndex As Int32 = 0
    Friend UndoZIPFile(0) As String
    Friend UndoZIPFileIndex As Int32 = 0
    Friend UndoExternalCommand(0) As String
    Friend UndoExternalCommandIndex As Int32 = 0
    Friend ExternalCommandNewActionFlag As Boolean = False

    ' Disabled buttons translation
    Friend DisabledButtonCustomLanguage As String = "The button is disabled because the language it removes is selected. You have to select another language before you remove this one."
    ''' <summary>
    ''' Texts come in English and Greek pairs, one pair per button or check box, so any change to
    ''' one language's text needs the matching change in the other.
    ''' </summary>
    Friend DisabledButtonBecauseOfJoiningEnglish As String = "The button is disabled because the program is joining ROM files right now."
    Friend DisabledButtonBecauseOfJoiningGreek As String = "Το κουμπί είναι απενεργοποιημένο επειδή αυτή τη στιγμή πραγματοποιείται ενοποίηση των αρχείων ROM."
    Friend DisabledButtonBecauseOfSeparatingEnglish As String = "The button is disabled because the program is separating the unified file right now."
    Friend DisabledButtonBecauseOfSeparatingGreek As String = "Το κουμπί είναι απενεργοποιημένο επειδή αυτή τη στιγμή πραγματοποιείται διαχωρισμός τού ενοποιημένου αρχείου."
    Friend DisabledButtonBecauseOfZippingEnglish As String = "The button is disabled because the program is adding the ROM files to the ZIP file right now."
    Friend DisabledButtonBecauseOfZippingGreek As String = "Το κουμπί είναι απενεργοποιημένο επειδή αυτή τη στιγμή δημιουργείται αρχείο ZIP με τα αρχεία ROM."
    ' ROMs list buttons disabled text
    Friend DisabledButtonSelectROMFilesEnglish As String = "The button is disabled because you checked the ROM files list protection."
    Friend DisabledButtonSelectROMFilesGreek As String = "Το κουμπί είναι απενεργοποιημένο επειδή έχετε επιλέξει την προστασία τής λίστας αρχείων ROM."
    ''' <summary>
    ''' These aliases copy the Select field's string once, during initialization. Reassigning
    ''' DisabledButtonSelectROMFilesEnglish or its Greek pair later does not change them, because
    ''' each field holds its own reference.
    ''' </summary>
    Friend DisabledCheckBoxProtectROMsListEnglish As String = DisabledButtonSelectROMFilesEnglish
    Friend DisabledCheckBoxProtectROMsListGreek As String = DisabledButtonSelectROMFilesGreek
    Friend DisabledButtonClearROMsListEnglish As String = ""
    Friend DisabledButtonClearROMsListGreek As String = ""
    Friend DisabledButtonROMsListUndoEnglish As String = ""
    Friend DisabledButtonROMsListUndoGreek As String = ""
    Friend DisabledButtonROMsListRedoEnglish As String = ""
    Friend DisabledButtonROMsListRedoGreek As String = ""
    Friend DisabledButtonROMsListExplorerEnglish As String = ""
    Friend DisabledButtonROMsListExplorerGreek As String = ""
    Friend DisabledButtonROMsListCMDEnglish As String = ""
    Friend DisabledButtonROMsListCMDGreek As String = ""
    Friend DisabledButtonROMsListBackColorEnglish As String = DisabledButtonSelectROMFilesEnglish
    Friend DisabledButtonROMsListBackColorGreek As String = DisabledButtonSelectROMFilesGreek
    Friend DisabledButtonROMsListFontColorEnglish As String = DisabledButtonSelectROMFilesEnglish
    Friend DisabledButtonROMsListFontColorGreek As String = DisabledButtonSelectROMFilesGreek
    Friend DisabledButtonROMsListDeleteRowEnglish As String = ""
    Friend DisabledButtonROMsListDeleteRowGreek As String = ""
    Friend DisabledButtonROMsListSwitchRowsEnglish As String = ""
    Friend DisabledButtonROMsListSwitchRowsGreek As String = ""
    Friend DisabledButtonROMsListMoveRowsUpEnglish As String = ""
    Friend DisabledButtonROMsListMoveRowsUpGreek As String = ""
    Friend DisabledButtonROMsListMoveRowsDownEnglish As String = ""
    Friend DisabledButtonROMsListMoveRowsDownGreek As String = ""
    Friend DisabledCheckBoxROMsListGridEnglish As String = DisabledButtonSelectROMFilesEnglish
    Friend DisabledCheckBoxROMsListGridGreek As String = DisabledButtonSelectROMFilesGreek
    ' Unified ROM file buttons disabled text
    Friend DisabledButtonUnifiedROMSelectEnglish As String = "The button is disabled because you checked the unified ROM file selection protection."
    Friend DisabledButtonUnifiedROMSelectGreek As String = "Το κουμπί είναι απενεργοποιημένο επειδή έχετε επιλέξει την προστασία των πεδίων τού ενοποιημένου αρχείου ROM."
    ''' <summary>
    ''' Same aliasing as in the ROMs list block: copied once at construction, so a later change to
    ''' the Select texts is not picked up by these fields.
    ''' </summary>
    Friend DisabledCheckBoxUnifiedROMLockEnglish As String = DisabledButtonUnifiedROMSelectEnglish
    Friend DisabledCheckBoxUnifiedROMLockGreek As String = DisabledButtonUnifiedROMSelectGreek
    Friend DisabledButtonUnifiedROMClearEnglish As String = ""
    Friend DisabledButtonUnifiedROMClearGreek As String = ""
    Friend DisabledButtonUnifiedROMUndoEnglish As String = ""
    Friend DisabledButtonUnifiedROMUndoGreek As String = ""
    Friend DisabledButtonUnifiedROMRedoEnglish As String = ""
    Friend DisabledButtonUnifiedROMRedoGreek As String = ""
    Friend DisabledButtonUnifiedROMExplorerEnglish As String = ""
    Friend DisabledButtonUnifiedROMExplorerGreek As String = ""
    Friend DisabledButtonUnifiedROMCMDEnglish As String = ""
    Friend DisabledButtonUnifiedROMCMDGreek As String = ""
    Friend DisabledButtonUnifiedROMBackColorEnglish As String = DisabledButtonUnifiedROMSelectEnglish
    Friend DisabledButtonUnifiedROMBackColorGreek As String = DisabledButtonUnifiedROMSelectGreek
    Friend DisabledButtonUnifiedROMFontColorEnglish As String = DisabledButtonUnifiedROMSelectEnglish
    Friend DisabledButtonUnifiedROMFontColorGreek As String = DisabledButtonUnifiedROMSelectGreek
    ' ZIP file ROM buttons disabled text
    Friend DisabledButtonZIPFileSelectEnglish As String = "The button is disabled because you checked the ZIP file selection protection."
    Friend DisabledButtonZIPFileSelectGreek As String = "Το κουμπί είναι απενεργοποιημένο επειδή έχετε επιλέξει την προστασία των πεδίων τού αρχείου ZIP."
    Friend DisabledCheckBoxZIPFileLockEnglish As String = DisabledButtonZIPFileSelectEnglish
    Friend DisabledCheckBoxZIPFileLockGreek As String = DisabledButtonZIPFileSelectGreek
    Friend DisabledButtonZIPFileClearEnglish As String = ""
    Friend DisabledButtonZIPFileClearGreek As String = ""
    Friend DisabledButtonZIPFileUndoEnglish As String = ""
    Friend DisabledButtonZIPFileUndoGreek As String = ""
    Friend DisabledButtonZIPFileRedoEnglish As String = ""
    Friend DisabledButtonZIPFileRedoGreek As String = ""
    Friend DisabledButtonZIPFileExplorerEnglish As String = ""
    Friend DisabledButtonZIPFileExplorerGreek As String = ""
    Friend DisabledButtonZIPFileCMDEnglish As String = ""
    Friend DisabledButtonZIPFileCMDGreek As String = ""
    Friend DisabledButtonZIPFileBackColorEnglish As String = DisabledButtonZIPFileSelectEnglish
    Friend DisabledButtonZIPFileBackColorGreek As String = DisabledButtonZIPFileSelectGreek
    Friend DisabledButtonZIPFileFontColorEnglish As String = DisabledButtonZIPFileSelectEnglish
    Friend DisabledButtonZIPFileFontColorGreek As String = DisabledButtonZIPFileSelectGreek
    ' External command buttons disabled text
    Friend DisabledButtonExternalCommandSelectPathEnglish As String = "The button is disabled because you checked the external command selection protection."
    Friend DisabledButtonExternalCommandSelectPathGreek As String = "Το κουμπί είναι απενεργοποιημένο επειδή έχετε επιλέξει την προστασία τού πεδίου εξωτερικής εντολής."
    Friend DisabledCheckBoxExternalCommandLockEnglish As String = DisabledButtonExternalCommandSelectPathEnglish
    Friend DisabledCheckBoxExternalCommandLockGreek As String = DisabledButtonExternalCommandSelectPathGreek
    Friend DisabledButtonExternalCommandClearEnglish As String = ""
    Friend DisabledButtonExternalCommandClearGreek As String = ""
    Friend DisabledButtonExternalCommandUndoEnglish As String = ""
    Friend DisabledButtonExternalCommandUndoGreek As String = ""
    Friend DisabledButtonExternalCommandRedoEnglish As String = ""
    Friend DisabledButtonExternalCommandRedoGreek As String = ""
    ''' <summary>
    ''' In this group the Explorer and CMD entries also alias the select-path texts, unlike the
    ''' unified ROM and ZIP groups, where those entries start as their own values.
    ''' </summary>
    Friend DisabledButtonExternalCommandExplorerEnglish As String = DisabledButtonExternalCommandSelectPathEnglish
    Friend DisabledButtonExternalCommandExplorerGreek As String = DisabledButtonExternalCommandSelectPathGreek
    Friend DisabledButtonExternalCommandCMDEnglish As String = DisabledButtonExternalCommandSelectPathEnglish
    Friend DisabledButtonExternalCommandCMDGreek As String = DisabledButtonExternalCommandSelectPathGreek
    Friend DisabledButtonExternalCommandBackColorEnglish As String = DisabledButtonExternalCommandSelectPathEnglish
    Friend DisabledButtonExternalCommandBackColorGreek As String = DisabledButtonExternalCommandSelectPathGreek
    Friend DisabledButtonExternalCommandFontColorEnglish As String = DisabledButtonExternalCommandSelectPathEnglish
    Friend DisabledButtonExternalCommandFontColorGreek As String = DisabledButtonExternalCommandSelectPathGreek
    ' Joining and separating buttons disabled text
    Friend DisabledButtonJoinROMFilesEnglish As String = ""
    Friend DisabledButtonJoinROMFilesGreek As String = ""
    Friend DisabledButtonSeparateROMFilesEnglish As String = ""
    Friend DisabledButtonSeparateROMFilesGreek As String = ""
    Friend DisabledButtonAddROMInZIPFileEnglish As String = ""
    Friend DisabledButtonAddROMInZIPFileGreek As String = ""
    Friend DisabledButtonRunExternalCommandEnglish As String = ""
    Friend DisabledButtonRunExternalCommandGreek As String = ""


    ''' <summary>
    ''' Field initializers have already run when this body starts, so values such as BorderThickness
    ''' and SettingsFileFullPath are set before any control is created.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub


    ' Functions
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Set application icon
        Icon = Icon.ExtractAssociatedIcon(Assembly.GetExecutingAssembly().Location)

        ' Add build and revision to version string if necessary
        If My.Application.Info.Version.Revision <> "0" Then
            Version = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
        ElseIf My.Application.Info.Version.Build <> "0" Then
            Version = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
        Else
            Version = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
        End If

        ' Set program title
        Me.Text = My.Application.Info.AssemblyName & " v." & Version & " - " & My.Application.Info.CompanyName

        ' Layout stays suspended while many controls are moved and resized below, and resumes only
        ' at the end of this handler, so one layout pass covers all of those changes.
        SuspendLayout()

        ' Set custom language button location
        ButtonRemoveCustomLanguage.Left = ButtonAddCustomLanguage.Left
        ' Order matters here. The remove button first takes the add button's old Left, and only
        ' then does the add button move to the custom-language radio button's Left. Swapping these
        ' two lines would give both buttons the radio button's position.
        ButtonAddCustomLanguage.Left = RadioButtonCustomLanguage.Left
        ButtonAddCustomLanguage.Visible = True

        ' Set ROMs list default state
        DataGridViewROMsList.Rows.Add()
        ' A row is added before ClearDataGridViewROMsList runs, so that routine starts from a grid
        ' with at least one row.
        ClearDataGridViewROMsList()

        ' Clear console
        TextBoxConsole.Text = ""

        ' Add current year if it's not already set
        Copyright = My.Application.Info.Copyright
        Try
            If Year(Now) > CInt(Mid(Copyright, Len(Copyright) - 3)) Then
                Copyright &= "-" & Year(Now)
            End If
        Catch ex As Exception
        End Try

        ' Append program information to the console
        AppendToConsole(My.Application.Info.AssemblyName & " v." & Version & vbCrLf & Copyright & " " & My.Application.Info.CompanyName & " (Nemo)", "", False)

        ' Set tooltips
        ToolTip1.SetToolTip(PictureBoxTileMixerLogo, My.Application.Info.AssemblyName & " v." & Version)
        ToolTip1.SetToolTip(PictureBoxTorreLorLogo, "www.maker-site.example")

        ' Load startup settings
        LoadStartupSettings()

        ' Read settings from an ini file if necessary
        If MenuLoadSettingsAtStartup.Checked = True Then
            ' The test above reads the menu check state after LoadStartupSettings has run.
            ' LoadSettings is called first, and defaults are loaded only if no settings file
            ' exists beside the executable afterwards. Any exception is caught and ignored; one
            ' thrown by LoadSettings also skips the existence check.
            Try
                LoadSettings()
                If IO.File.Exists(SettingsFileFullPath) = False Then
                    LoadDefaultSettings()
                End If
            Catch ex As Exception
            End Try
        Else
            ' With loading at startup turned off, defaults are used and the settings file is not
            ' read here.
            LoadDefaultSettings()
        End If

        ' Set plus / minus buttons location
        DataGridViewROMsList_SizeChanged(Nothing, Nothing)
        ' Each plus picture is moved onto the Left of its minus counterpart, so the two share one
        ' horizontal position in their group.
        PictureBoxSettingsPlus.Left = PictureBoxSettingsMinus.Left
        PictureBoxROMFilesPlus.Left = PictureBoxROMFilesMinus.Left
        PictureBoxUnifiedROMPlus.Left = PictureBoxUnifiedROMMinus.Left
        PictureBoxZIPFilePlus.Left = PictureBoxZIPFileMinus.Left
        PictureBoxExternalCommandPlus.Left = PictureBoxExternalCommandMinus.Left

        ' Add the first undo - redo step
        UndoROMsList(0) = Delimiter & Delimiter
        UndoUnifiedROM(0) = Delimiter & Delimiter
        UndoZIPFile(0) = Delimiter & Delimiter
        UndoExternalCommand(0) = ""

        ' Translate disabled buttons
        DisabledButtonsTextGroupBoxROMFiles()
        ' The group-box texts are set first and the form-wide ones last, after settings are loaded
        ' and before the language is applied further below.
        DisabledButtonsTextGroupBoxUnifiedROM()
        DisabledButtonsTextGroupBoxZIPFile()
        DisabledButtonsTextGroupBoxExternalCommand()
        DisabledButtonsInForm()

        ' Clear the last recent file selection
        ClearLastRecentFileSelection()

        ' Refresh the recent file selections menu
        RefreshRecentFileSelections()

        ' Load the most recent file selection file
        If MenuLoadMostRecentFileSelectionsFileAtStartup.Checked = True AndAlso RecentFileSelections.Enabled = True Then
            ' Runs only when the menu option is checked and the recent selections menu is enabled.
            ' The path is the menu text after the first ". ": for "1. C:\ROMs\set.txt", InStr
            ' returns 2, so Mid starts at 4 and yields C:\ROMs\set.txt. The menu texts read here
            ' are the ones RefreshRecentFileSelections left just above.
            Try
                LoadFileSelections(Mid(MenuRecentFileSelection1.Text, InStr(MenuRecentFileSelection1.Text, ". ") + 2))
            Catch ex As Exception
                ' Each nested Try repeats the same step for the next entry, so entries are tried
                ' strictly in order 1 to 20. The first one that loads without an exception ends
                ' the chain, so at most one selection file is loaded.
                Try
                    LoadFileSelections(Mid(MenuRecentFileSelection2.Text, InStr(MenuRecentFileSelection2.Text, ". ") + 2))
                Catch ex1 As Exception
                    Try
                        LoadFileSelections(Mid(MenuRecentFileSelection3.Text, InStr(MenuRecentFileSelection3.Text, ". ") + 2))
                    Catch ex2 As Exception
                        Try
                            LoadFileSelections(Mid(MenuRecentFileSelection4.Text, InStr(MenuRecentFileSelection4.Text, ". ") + 2))
                        Catch ex3 As Exception
                            Try
                                LoadFileSelections(Mid(MenuRecentFileSelection5.Text, InStr(MenuRecentFileSelection5.Text, ". ") + 2))
                            Catch ex4 As Exception
                                Try
                                    LoadFileSelections(Mid(MenuRecentFileSelection6.Text, InStr(MenuRecentFileSelection6.Text, ". ") + 2))
                                Catch ex5 As Exception
                                    Try
                                        LoadFileSelections(Mid(MenuRecentFileSelection7.Text, InStr(MenuRecentFileSelection7.Text, ". ") + 2))
                                    Catch ex6 As Exception
                                        Try
                                            LoadFileSelections(Mid(MenuRecentFileSelection8.Text, InStr(MenuRecentFileSelection8.Text, ". ") + 2))
                                        Catch ex7 As Exception
                                            Try
                                                LoadFileSelections(Mid(MenuRecentFileSelection9.Text, InStr(MenuRecentFileSelection9.Text, ". ") + 2))
                                            Catch ex8 As Exception
                                                Try
                                                    LoadFileSelections(Mid(MenuRecentFileSelection10.Text, InStr(MenuRecentFileSelection10.Text, ". ") + 2))
                                                Catch ex9 As Exception
                                                    Try
                                                        LoadFileSelections(Mid(MenuRecentFileSelection11.Text, InStr(MenuRecentFileSelection11.Text, ". ") + 2))
                                                    Catch ex10 As Exception
                                                        Try
                                                            LoadFileSelections(Mid(MenuRecentFileSelection12.Text, InStr(MenuRecentFileSelection12.Text, ". ") + 2))
                                                        Catch ex11 As Exception
                                                            Try
                                                                LoadFileSelections(Mid(MenuRecentFileSelection13.Text, InStr(MenuRecentFileSelection13.Text, ". ") + 2))
                                                            Catch ex12 As Exception
                                                                Try
                                                                    LoadFileSelections(Mid(MenuRecentFileSelection14.Text, InStr(MenuRecentFileSelection14.Text, ". ") + 2))
                                                                Catch ex13 As Exception
                                                                    Try
                                                                        LoadFileSelections(Mid(MenuRecentFileSelection15.Text, InStr(MenuRecentFileSelection15.Text, ". ") + 2))
                                                                    Catch ex14 As Exception
                                                                        Try
                                                                            LoadFileSelections(Mid(MenuRecentFileSelection16.Text, InStr(MenuRecentFileSelection16.Text, ". ") + 2))
                                                                        Catch ex15 As Exception
                                                                            Try
                                                                                LoadFileSelections(Mid(MenuRecentFileSelection17.Text, InStr(MenuRecentFileSelection17.Text, ". ") + 2))
                                                                            Catch ex16 As Exception
                                                                                Try
                                                                                    LoadFileSelections(Mid(MenuRecentFileSelection18.Text, InStr(MenuRecentFileSelection18.Text, ". ") + 2))
                                                                                Catch ex17 As Exception
                                                                                    Try
                                                                                        LoadFileSelections(Mid(MenuRecentFileSelection19.Text, InStr(MenuRecentFileSelection19.Text, ". ") + 2))
                                                                                    Catch ex18 As Exception
                                                                                        Try
                                                                                            ' This is the last entry: if it also throws, the
                                                                                            ' exception is swallowed and no selection file is
                                                                                            ' loaded, with no message shown here.
                                                                                            LoadFileSelections(Mid(MenuRecentFileSelection20.Text, InStr(MenuRecentFileSelection20.Text, ". ") + 2))
                                                                                        Catch ex19 As Exception
                                                                                        End Try
                                                                                    End Try
                                                                                End Try
                                                                            End Try
                                                                        End Try
                                                                    End Try
                                                                End Try
                                                            End Try
                                                        End Try
                                                    End Try
                                                End Try
                                            End Try
                                        End Try
                                    End Try
                                End Try
                            End Try
                        End Try
                    End Try
                End Try
            End Try
        End If

        ' Set the data grid view height
        DataGridViewROMsList.Height = DataGridViewROMsListHeight()

        ' Set joining / separating buttons position
        Button12.Left = ButtonSeparateROMFiles.Left
        ' Button23 goes to the ZIP button's column, while Button12 and Button123 share the
        ' separate button's column. All three then take the join button's Top, so they sit on the
        ' join button's row.
        Button23.Left = ButtonAddROMInZIPFile.Left
        Button123.Left = ButtonSeparateROMFiles.Left
        Button12.Top = ButtonJoinROMFiles.Top
        Button23.Top = ButtonJoinROMFiles.Top
        Button123.Top = ButtonJoinROMFiles.Top

        ' Register tips and tricks in the registry
        RegisterTipsAndTricks()

        ' Show tips and tricks
        If MenuShowTipsAndTricksAtStartup.Checked = True Then
            ' Tips are registered before this point, so ShowTipsAndTricks runs only after
            ' RegisterTipsAndTricks has been called.
            ShowTipsAndTricks()
        End If

        ' Set language
        If Language = "Greek" Then
            ' Only the exact values "Greek" and "English" choose the built-in languages; any other
            ' value, including an empty one, takes the custom language path.
            LanguageIsGreek()
        ElseIf Language = "English" Then
            LanguageIsEnglish()
        Else
            LanguageIsCustomLanguage()
        End If

        ' Set window position
        CenterToScreen()

        ' CenterToScreen runs while layout is still suspended; ResumeLayout then applies every
        ' change made since SuspendLayout above.
        ResumeLayout()

    End Sub

End Class
