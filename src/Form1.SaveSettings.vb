' Restores the form's default settings and writes the current settings and file selections to
' UTF-8 text files. LoadDefaultSettings sets the menu items first and then copies each one into
' its matching check box. SaveSettings and SaveFileSelections write their output one line at a
' time through LineToFileUTF8: flags go out as 1 or 0 through BooleanTo10, and settings colors go
' out through ColorToString. GetColorFromSettingValue and HexToDec turn those color strings back
' into Color values. Console messages are chosen by the Language field; any value other than Greek
' or English is looked up by key through GetCustomLanguageValue.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The menu items must be set before the check boxes, because each check box below copies its
    ''' state from the matching menu item rather than from its own literal.
    ''' </summary>
    Private Sub LoadDefaultSettings()
        RadioButtonEnglish.Checked = True
        ' Calls the section expand and collapse click handlers directly, passing Nothing for
        ' sender and event args, so those handlers must not use either argument.
        PictureBoxSettingsMinus_Click(Nothing, Nothing)
        PictureBoxROMFilesPlus_Click(Nothing, Nothing)
        PictureBoxUnifiedROMPlus_Click(Nothing, Nothing)
        PictureBoxZIPFilePlus_Click(Nothing, Nothing)
        PictureBoxExternalCommandPlus_Click(Nothing, Nothing)
        MenuAlwaysOnTop.Checked = False
        MenuShowTooltips.Checked = True
        MenuShowButtonInformation.Checked = True
        MenuIncludeColorsInTMFSFiles.Checked = True
        MenuLoadSettingsAtStartup.Checked = True
        MenuLoadMostRecentFileSelectionsFileAtStartup.Checked = True
        MenuShowTipsAndTricksAtStartup.Checked = True
        MenuAskBeforeOverwritingROMFiles.Checked = True
        MenuAskBeforeOverwritingUnifiedROMFile.Checked = True
        MenuAskBeforeOverwritingZIPFile.Checked = True
        MenuAskBeforeOverwritingFileSelectionsFiles.Checked = True
        MenuJoinButtons12.Checked = False
        MenuJoinButtons23.Checked = False
        MenuJoinButtons123.Checked = False
        CheckBoxAlwaysOnTop.Checked = MenuAlwaysOnTop.Checked
        CheckBoxShowTooltips.Checked = MenuShowTooltips.Checked
        CheckBoxShowButtonInformation.Checked = MenuShowButtonInformation.Checked
        CheckBoxIncludeColorsInTMFSFiles.Checked = MenuIncludeColorsInTMFSFiles.Checked
        CheckBoxLoadSettingsAtStartup.Checked = MenuLoadSettingsAtStartup.Checked
        CheckBoxLoadMostRecentFileSelectionsFileAtStartup.Checked = MenuLoadMostRecentFileSelectionsFileAtStartup.Checked
        CheckBoxShowTipsAndTricksAtStartup.Checked = MenuShowTipsAndTricksAtStartup.Checked
        CheckBoxAskBeforeOverwritingROMFiles.Checked = MenuAskBeforeOverwritingROMFiles.Checked
        CheckBoxAskBeforeOverwritingUnifiedROMFile.Checked = MenuAskBeforeOverwritingUnifiedROMFile.Checked
        CheckBoxAskBeforeOverwritingZIPFile.Checked = MenuAskBeforeOverwritingZIPFile.Checked
        CheckBoxAskBeforeOverwritingFileSelectionsFiles.Checked = MenuAskBeforeOverwritingFileSelectionsFiles.Checked
        CheckBoxJoinButtons12.Checked = MenuJoinButtons12.Checked
        CheckBoxJoinButtons23.Checked = MenuJoinButtons23.Checked
        CheckBoxJoinButtons123.Checked = MenuJoinButtons123.Checked
        ' The ROM list, unified ROM, ZIP file and external command areas all go back to unlocked,
        ' with black text on white.
        CheckBoxProtectROMsList.Checked = False
        CheckBoxROMsListGrid.Checked = True
        DataGridViewROMsList.RowsDefaultCellStyle.BackColor = Color.White
        DataGridViewROMsList.BackgroundColor = Color.White
        DataGridViewROMsList.ForeColor = Color.Black
        CheckBoxUnifiedROMLock.Checked = False
        LabelUnifiedROMFilename.BackColor = Color.White
        LabelUnifiedROMFilename.ForeColor = Color.Black
        LabelUnifiedROMSizeBytes.BackColor = Color.White
        LabelUnifiedROMSizeBytes.ForeColor = Color.Black
        LabelUnifiedROMPath.BackColor = Color.White
        LabelUnifiedROMPath.ForeColor = Color.Black
        CheckBoxZIPFileLock.Checked = False
        LabelZIPFileFilename.BackColor = Color.White
        LabelZIPFileFilename.ForeColor = Color.Black
        LabelZIPFileSizeBytes.BackColor = Color.White
        LabelZIPFileSizeBytes.ForeColor = Color.Black
        LabelZIPFilePath.BackColor = Color.White
        LabelZIPFilePath.ForeColor = Color.Black
        CheckBoxExternalCommandLock.Checked = False
        TextBoxExternalCommand.BackColor = Color.White
        LabelExternalCommand2.BackColor = Color.White
        TextBoxExternalCommand.ForeColor = Color.Black
        ' SaveSettings writes a custom language name only while this radio button is visible, so
        ' after the defaults load the "Custom language:" line is saved empty.
        RadioButtonCustomLanguage.Visible = False
        ' Exactly one of these three tests is true for any value of Language; every value except
        ' "Greek" and "English" is treated as a custom language and its message is fetched by key.
        If Language = "Greek" Then AppendToConsole("Φορτώθηκαν οι προεπιλεγμένες ρυθμίσεις.", "White", False)
        If Language = "English" Then AppendToConsole("Τhe default settings were loaded.", "White", False)
        If Not Language = "Greek" And Not Language = "English" Then AppendToConsole(GetCustomLanguageValue("DefaultSettingsLoaded"), "White", False)
    End Sub

    ''' <summary>
    ''' Appends vbNewLine (CR LF) to the text and writes the UTF-8 bytes at the stream's current
    ''' position. GetBytes never adds the byte order mark that the True argument enables, so no BOM
    ''' is written here. The caller creates the stream and must close it.
    ''' </summary>
    Private Sub LineToFileUTF8(ByVal fs As IO.FileStream, ByVal InputText As String)
        Dim utf8string As New System.Text.UTF8Encoding(True)
        Dim b As Byte() = utf8string.GetBytes(InputText + vbNewLine)
        fs.Write(b, 0, b.Length)
    End Sub

    ''' <summary>
    ''' The settings file stores every flag as 1 or 0 rather than True or False.
    ''' </summary>
    Private Function BooleanTo10(ByVal B As Boolean) As Integer
        If B = True Then
            Return 1
        Else
            Return 0
        End If
    End Function

    Private Function ColorToString(ByVal C As Color) As String
        Try
            Dim T As String = C.Name
            ' Character codes 65 to 90 are the ASCII capitals A to Z.
            For N = 65 To 90
                T = Replace(T, Chr(N), " " + Chr(N))
            Next
            T = Trim(T)
            ' Only an 8-character, space-free, all-lowercase result counts as hex. "Lavender" also
            ' has 8 letters but is mixed case, so it keeps its spelling.
            If Len(T) = 8 And T = Replace(T, " ", "") And T = LCase(T) Then T = UCase(T)
            Return T
        Catch ex As Exception
            ' Fallback: the color's ARGB value written as a signed decimal integer.
            Return C.ToArgb.ToString
        End Try
    End Function

    ''' <summary>
    ''' IO.File.Create replaces any existing file at SettingsFileFullPath. The output is four blocks
    ''' of "Label: value" lines, each headed by a title and a dashed underline and divided by blank
    ''' lines.
    ''' </summary>
    Private Sub SaveSettings()
        Dim fs As IO.FileStream
        fs = IO.File.Create(SettingsFileFullPath)
        LineToFileUTF8(fs, "GENERAL SETTINGS")
        LineToFileUTF8(fs, "----------------")
        Dim S As String
        If RadioButtonCustomLanguage.Visible = True Then S = CustomLanguage Else S = ""
        LineToFileUTF8(fs, "Custom language: " + S)
        ' Single-line If/Else If chain: Greek wins over English, and if neither radio button is
        ' checked the custom language name is saved.
        If RadioButtonGreek.Checked = True Then S = "Greek" Else If RadioButtonEnglish.Checked = True Then S = "English" Else S = CustomLanguage
        LineToFileUTF8(fs, "Language: " + S)
        LineToFileUTF8(fs, "Always on top: " + BooleanTo10(MenuAlwaysOnTop.Checked).ToString)
        ' A section counts as collapsed when its plus icon is showing, so each saved flag is the
        ' visibility of that section's plus icon.
        LineToFileUTF8(fs, "Collapse settings section: " + BooleanTo10(PictureBoxSettingsPlus.Visible).ToString)
        LineToFileUTF8(fs, "Collapse ROM files section: " + BooleanTo10(PictureBoxROMFilesPlus.Visible).ToString)
        LineToFileUTF8(fs, "Collapse unified ROM section: " + BooleanTo10(PictureBoxUnifiedROMPlus.Visible).ToString)
        LineToFileUTF8(fs, "Collapse ZIP file section: " + BooleanTo10(PictureBoxZIPFilePlus.Visible).ToString)
        LineToFileUTF8(fs, "Collapse external command section: " + BooleanTo10(PictureBoxExternalCommandPlus.Visible).ToString)
        LineToFileUTF8(fs, "Show tooltips: " + BooleanTo10(MenuShowTooltips.Checked).ToString)
        LineToFileUTF8(fs, "Show button information: " + BooleanTo10(MenuShowButtonInformation.Checked).ToString)
        LineToFileUTF8(fs, "Include colors in file selections files: " + BooleanTo10(MenuIncludeColorsInTMFSFiles.Checked).ToString)
        LineToFileUTF8(fs, "Load settings at startup: " + BooleanTo10(MenuLoadSettingsAtStartup.Checked).ToString)
        LineToFileUTF8(fs, "Load most recent file selections file at startup: " + BooleanTo10(MenuLoadMostRecentFileSelectionsFileAtStartup.Checked).ToString)
        LineToFileUTF8(fs, "Show tips and tricks at startup: " + BooleanTo10(MenuShowTipsAndTricksAtStartup.Checked).ToString)
        LineToFileUTF8(fs, "Ask before overwriting ROM files: " + BooleanTo10(MenuAskBeforeOverwritingROMFiles.Checked).ToString)
        LineToFileUTF8(fs, "Ask before overwriting Unified ROM file: " + BooleanTo10(MenuAskBeforeOverwritingUnifiedROMFile.Checked).ToString)
        LineToFileUTF8(fs, "Ask before overwriting ZIP file: " + BooleanTo10(MenuAskBeforeOverwritingZIPFile.Checked).ToString)
        LineToFileUTF8(fs, "Ask before overwriting file selections files: " + BooleanTo10(MenuAskBeforeOverwritingFileSelectionsFiles.Checked).ToString)
        LineToFileUTF8(fs, "Join buttons ""Separate ROM files"" and ""Add ROMs in ZIP file"": " + BooleanTo10(MenuJoinButtons12.Checked).ToString)
        LineToFileUTF8(fs, "Join buttons ""Add ROMs In ZIP file"" and ""Execute external command"": " + BooleanTo10(MenuJoinButtons23.Checked).ToString)
        LineToFileUTF8(fs, "Join all three above buttons: " + BooleanTo10(MenuJoinButtons123.Checked).ToString)
        LineToFileUTF8(fs, "")
        LineToFileUTF8(fs, "ROM FILES")
        LineToFileUTF8(fs, "---------")
        LineToFileUTF8(fs, "ROMs list protection: " + BooleanTo10(CheckBoxProtectROMsList.Checked).ToString)
        ' Only the grid's BackgroundColor is saved here, although LoadDefaultSettings also sets
        ' RowsDefaultCellStyle.BackColor.
        LineToFileUTF8(fs, "ROMs list color: " + ColorToString(DataGridViewROMsList.BackgroundColor))
        LineToFileUTF8(fs, "ROMs list font color: " + ColorToString(DataGridViewROMsList.ForeColor))
        LineToFileUTF8(fs, "ROMs list grid: " + BooleanTo10(CheckBoxROMsListGrid.Checked).ToString)
        LineToFileUTF8(fs, "")
        LineToFileUTF8(fs, "UNIFIED ROM")
        LineToFileUTF8(fs, "-----------")
        LineToFileUTF8(fs, "Unified ROM selection protection: " + BooleanTo10(CheckBoxUnifiedROMLock.Checked).ToString)
        ' The filename label stands for all three unified ROM labels; LoadDefaultSettings gives
        ' the three labels the same colors.
        LineToFileUTF8(fs, "Unified ROM selection color: " + ColorToString(LabelUnifiedROMFilename.BackColor))
        LineToFileUTF8(fs, "Unified ROM selection font color: " + ColorToString(LabelUnifiedROMFilename.ForeColor))
        LineToFileUTF8(fs, "")
        LineToFileUTF8(fs, "ZIP FILE")
        LineToFileUTF8(fs, "--------")
        LineToFileUTF8(fs, "ZIP file selection protection: " + BooleanTo10(CheckBoxZIPFileLock.Checked).ToString)
        LineToFileUTF8(fs, "ZIP file selection color: " + ColorToString(LabelZIPFileFilename.BackColor))
        LineToFileUTF8(fs, "ZIP file selection font color: " + ColorToString(LabelZIPFileFilename.ForeColor))
        LineToFileUTF8(fs, "")
        LineToFileUTF8(fs, "EXTERNAL COMMAND")
        LineToFileUTF8(fs, "----------------")
        LineToFileUTF8(fs, "External command field protection: " + BooleanTo10(CheckBoxExternalCommandLock.Checked).ToString)
        LineToFileUTF8(fs, "External command field color: " + ColorToString(TextBoxExternalCommand.BackColor))
        LineToFileUTF8(fs, "External command field font color: " + ColorToString(TextBoxExternalCommand.ForeColor))
        fs.Close()
        If Language = "Greek" Then AppendToConsole("Το αρχείο ρυθμίσεων αποθηκεύτηκε.", "White", False)
        If Language = "English" Then AppendToConsole("The settings file was saved.", "White", False)
        If Not Language = "Greek" And Not Language = "English" Then AppendToConsole(GetCustomLanguageValue("SettingsSaved"), "White", False)
    End Sub

    ''' <summary>
    ''' Writes five lines in this order: unified ROM name, size and path joined by Delimiter; the
    ''' same three fields for the ZIP file; the external command text; eight colors; and the ROM
    ''' list as produced by ROMsListToString.
    ''' </summary>
    Private Sub SaveFileSelections(ByVal Path As String)
        Dim fs As IO.FileStream
        fs = IO.File.Create(Path)
        LineToFileUTF8(fs, LabelUnifiedROMFilename.Text + Delimiter + LabelUnifiedROMSizeBytes.Text + Delimiter + LabelUnifiedROMPath.Text)
        LineToFileUTF8(fs, LabelZIPFileFilename.Text + Delimiter + LabelZIPFileSizeBytes.Text + Delimiter + LabelZIPFilePath.Text)
        LineToFileUTF8(fs, TextBoxExternalCommand.Text)
        ' The order of these eight colors fixes their positions in the fourth line, so any reader
        ' of the file must expect the same order.
        Dim S As String = DataGridViewROMsList.BackgroundColor.ToString + Delimiter + _
        DataGridViewROMsList.ForeColor.ToString + Delimiter + _
        LabelUnifiedROMFilename.BackColor.ToString + Delimiter + _
        LabelUnifiedROMFilename.ForeColor.ToString + Delimiter + _
        LabelZIPFileFilename.BackColor.ToString + Delimiter + _
        LabelZIPFileFilename.ForeColor.ToString + Delimiter + _
        TextBoxExternalCommand.BackColor.ToString + Delimiter + _
        TextBoxExternalCommand.ForeColor.ToString
        ' Color.ToString yields "Color [White]" for a named color and "Color [A=255, R=58, G=123,
        ' B=192]" otherwise. These six removals reduce those strings to "White" and
        ' "255,58,123,192", so this file stores colors differently from the hex or spaced names in
        ' the settings file.
        S = Replace(S, "Color [", "")
        S = Replace(S, "]", "")
        S = Replace(S, "A=", "")
        S = Replace(S, " R=", "")
        S = Replace(S, " G=", "")
        S = Replace(S, " B=", "")
        LineToFileUTF8(fs, S)
        LineToFileUTF8(fs, ROMsListToString())
        fs.Close()
        ' The path is recorded in the recent list only after the file has been written and closed.
        AddRecentFileSelection(Path)
        If Language = "Greek" Then AppendToConsole("Το αρχείο επιλογών αρχείων " + IO.Path.GetFileName(SaveFileDialog1.FileName) + " αποθηκεύτηκε.", "White", False)
        If Language = "English" Then AppendToConsole("The file selections file " + IO.Path.GetFileName(SaveFileDialog1.FileName) + " was saved.", "White", False)
        If Not Language = "Greek" And Not Language = "English" Then AppendToConsole(GetCustomLanguageValue("SaveFileSelections"), "White", False)
    End Sub

    ''' <summary>
    ''' Parses a hex string by adding the VB "&amp;H" prefix and converting it; for example "3A"
    ''' gives 58. Any string that does not convert returns 0 instead of throwing.
    ''' </summary>
    Private Function HexToDec(ByVal HexString As String) As Double
        Try
            Return CDbl("&H" + HexString)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Reverses ColorToString. Spaces are removed first, so "Light Gray" becomes "LightGray" for
    ''' Color.FromName. An 8-character uppercase value is read as ARGB hex pairs instead: "FF3A7BC0"
    ''' gives A=255, R=58, G=123, B=192. If the conversion throws, the result is white.
    ''' </summary>
    Private Function GetColorFromSettingValue(ByVal SettingValue As String) As Color
        Dim T As String = Replace(SettingValue, " ", "")
        ' This test checks the original SettingValue rather than T, so a hex value containing any
        ' space goes to the name branch.
        If (Len(SettingValue) = 8 And SettingValue = Replace(SettingValue, " ", "") And SettingValue = UCase(SettingValue)) Then
            Try
                Return Color.FromArgb(CInt(HexToDec(Mid(T, 1, 2))), _
                CInt(HexToDec(Mid(T, 3, 2))), _
                CInt(HexToDec(Mid(T, 5, 2))), _
                CInt(HexToDec(Mid(T, 7, 2))))
            Catch ex As Exception
                Return Color.FromName("White")
            End Try
        Else
            Try
                Return Color.FromName(T)
            Catch ex As Exception
                Return Color.FromName("White")
            End Try
        End If
    End Function

    ''' <summary>
    ''' Gives the same result as Not InitialValue.
    ''' </summary>
    Private Function InvertBoolean(ByVal InitialValue As Boolean) As Boolean
        If InitialValue = True Then Return False Else Return True
    End Function

End Class
