' Reads a plain-text settings file line by line and pushes each stored value into the form's check
' boxes, menu items, colors, section handlers and language state. Header lines such as "ROM FILES"
' set the current topic. Each later "Name: value" line is applied only through the Select Case for
' that topic, so the same name under another header is ignored. LoadSettings applies every known
' setting and then reports to the console, while LoadStartupSettings parses the same format but
' applies only three startup menu options and writes nothing. Both read SettingsFileFullPath, and
' IsValidPath judges a path by whether ExtractPath accepts it without throwing.
Option Explicit On
Imports System.IO
Imports System.IO.Compression

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies each line the moment it is read, so when a setting appears twice, or two settings
    ''' touch the same control, the later line wins; for example "Custom language: " with an empty
    ''' value after "Language: X" ends with English selected and the custom button hidden.
    ''' </summary>
    Private Sub LoadSettings()
        ' A subroutine to load settings from a settings file

        If System.IO.File.Exists(SettingsFileFullPath) Then

            ' Create a StreamReader
            Dim StreamReaderObject As New StreamReader(SettingsFileFullPath)

            ' Read settings from the settings file
            Dim TempLine As String
            ' Stays empty until the first header line, so any "Name: value" lines above the first
            ' header match no topic block and are skipped.
            Dim TempTopic As String = ""
            ' Peek returns -1 only at the end of the stream, so every line is read, including a
            ' last line without a line break.
            While StreamReaderObject.Peek <> -1

                ' Read line
                TempLine = StreamReaderObject.ReadLine()

                ' Ignoring empty lines and lines with a hyphen, usually used as separators
                While Len(TempLine) > Len(Replace(TempLine, "--", "-"))
                    TempLine = Replace(TempLine, "--", "-")
                End While
                ' The loop above shrinks every run of hyphens anywhere in the line to one hyphen,
                ' so a separator like "------" becomes "-" and then empty here and falls through
                ' both branches below; a run of hyphens inside a value is shortened the same way.
                If TempLine = "-" Then TempLine = ""

                ' Lines that connote the start of a new topic
                If TempLine = "GENERAL SETTINGS" OrElse
                   TempLine = "ROM FILES" OrElse
                   TempLine = "UNIFIED ROM" OrElse
                   TempLine = "ZIP FILE" OrElse
                   TempLine = "EXTERNAL COMMAND" Then

                    ' Memorize the current topic
                    TempTopic = TempLine

                ElseIf TempLine <> "" And Len(TempLine) > Len(Replace(TempLine, ": ", "")) Then

                    ' Split the line into the parameter name and its value
                    Dim aTempLineData() As String
                    Dim TempParameter As String
                    Dim TempValue As String
                    ' The test above ensures the line holds ": ", so Split yields at least two
                    ' parts: "Always on top: True" gives "Always on top" and "True", "Custom
                    ' language: " gives an empty value, and any text after a second ": " is
                    ' dropped.
                    aTempLineData = Split(TempLine, ": ")
                    TempParameter = aTempLineData(0)
                    TempValue = aTempLineData(1)

                    ' General settings
                    If TempTopic = "GENERAL SETTINGS" Then

                        ' Names are compared with the whole text before the first ": ", so a name
                        ' with extra spaces or different wording matches no Case and is ignored
                        ' without notice.
                        Select Case TempParameter

                            Case "Custom language"
                                ' An empty custom language hides its radio button; if that button
                                ' was selected, English is selected first so the visible choice
                                ' stays checked.
                                If TempValue = "" Then
                                    If RadioButtonCustomLanguage.Checked Then
                                        RadioButtonEnglish.Checked = True
                                    End If
                                    RadioButtonCustomLanguage.Visible = False
                                Else

                                    ' This setting is for the filename only, not the file path
                                    CustomLanguage = TempValue
                                    FixLanguageNames()

                                    ' Assign the custom language image to the radio button
                                    RadioButtonCustomLanguage.Image = Nothing
                                    ' Clearing the image before the Try means a missing or
                                    ' unreadable icon leaves the button with no image rather than
                                    ' the previous one; the failure is swallowed, and the menu
                                    ' image on the next line is replaced only when the load
                                    ' succeeds.
                                    Try
                                        ' The icon is looked up in the executable's folder, then
                                        ' LanguagesSubdirectory, then ImagesSubdirectory, under
                                        ' the file name the custom language returns for "Icon".
                                        RadioButtonCustomLanguage.Image = Image.FromFile(System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & LanguagesSubdirectory & "\" & ImagesSubdirectory & "\" & GetCustomLanguageValue("Icon"))
                                        MenuCustomLanguage.Image = MakeImageSquareWithTransparency(RadioButtonCustomLanguage.Image)
                                    Catch ex As Exception

                                    End Try
                                    ' The button is shown even when its icon failed to load, and
                                    ' RegisterTipsAndTricks runs only after CustomLanguage and
                                    ' FixLanguageNames have taken effect.
                                    RadioButtonCustomLanguage.Visible = True

                                    RegisterTipsAndTricks()

                                End If
                            ' Only "Greek" and "English" are built in; any other value is taken as
                            ' a custom language file name, FixLanguageNames runs, and the custom
                            ' radio button is selected.
                            Case "Language"
                                If TempValue = "Greek" Then
                                    RadioButtonGreek.Checked = True
                                ElseIf TempValue = "English" Then
                                    RadioButtonEnglish.Checked = True
                                Else
                                    CustomLanguage = TempValue
                                    FixLanguageNames()
                                    RadioButtonCustomLanguage.Checked = True
                                End If
                            Case "Collapse settings section"
                                ' CBool accepts "True" and "False" text; a value it cannot convert
                                ' throws, which is not caught here and stops loading at that line.
                                ' False calls the section's Plus handler and True its Minus
                                ' handler, both with Nothing as sender and event arguments.
                                If Not CBool(TempValue) Then
                                    PictureBoxSettingsPlus_Click(Nothing, Nothing)
                                Else
                                    PictureBoxSettingsMinus_Click(Nothing, Nothing)
                                End If
                            Case "Collapse ROM files section"
                                If Not CBool(TempValue) Then
                                    PictureBoxROMFilesPlus_Click(Nothing, Nothing)
                                Else
                                    PictureBoxROMFilesMinus_Click(Nothing, Nothing)
                                End If
                            Case "Collapse unified ROM section"
                                If Not CBool(TempValue) Then
                                    PictureBoxUnifiedROMPlus_Click(Nothing, Nothing)
                                Else
                                    PictureBoxUnifiedROMMinus_Click(Nothing, Nothing)
                                End If
                            Case "Collapse ZIP file section"
                                If Not CBool(TempValue) Then
                                    PictureBoxZIPFilePlus_Click(Nothing, Nothing)
                                Else
                                    PictureBoxZIPFileMinus_Click(Nothing, Nothing)
                                End If
                            Case "Collapse external command section"
                                If Not CBool(TempValue) Then
                                    PictureBoxExternalCommandPlus_Click(Nothing, Nothing)
                                Else
                                    PictureBoxExternalCommandMinus_Click(Nothing, Nothing)
                                End If
                            Case "Always on top"
                                ' Each option of this kind sets the menu item and its check box to
                                ' the same value so the two stay in step.
                                MenuAlwaysOnTop.Checked = CBool(TempValue)
                                CheckBoxAlwaysOnTop.Checked = CBool(TempValue)
                            Case "Show tooltips"
                                MenuShowTooltips.Checked = CBool(TempValue)
                                CheckBoxShowTooltips.Checked = CBool(TempValue)
                            Case "Show button information"
                                MenuShowButtonInformation.Checked = CBool(TempValue)
                                CheckBoxShowButtonInformation.Checked = CBool(TempValue)
                            Case "Include colors in file selections files"
                                MenuIncludeColorsInTMFSFiles.Checked = CBool(TempValue)
                                CheckBoxIncludeColorsInTMFSFiles.Checked = CBool(TempValue)
                            Case "Load settings at startup"
                                MenuLoadSettingsAtStartup.Checked = CBool(TempValue)
                                CheckBoxLoadSettingsAtStartup.Checked = CBool(TempValue)
                            Case "Load most recent file selections file at startup"
                                MenuLoadMostRecentFileSelectionsFileAtStartup.Checked = CBool(TempValue)
                                CheckBoxLoadMostRecentFileSelectionsFileAtStartup.Checked = CBool(TempValue)
                            Case "Show tips and tricks at startup"
                                MenuShowTipsAndTricksAtStartup.Checked = CBool(TempValue)
                                CheckBoxShowTipsAndTricksAtStartup.Checked = CBool(TempValue)
                            Case "Ask before overwriting ROM files"
                                MenuAskBeforeOverwritingROMFiles.Checked = CBool(TempValue)
                                CheckBoxAskBeforeOverwritingROMFiles.Checked = CBool(TempValue)
                            Case "Ask before overwriting Unified ROM file"
                                MenuAskBeforeOverwritingUnifiedROMFile.Checked = CBool(TempValue)
                                CheckBoxAskBeforeOverwritingUnifiedROMFile.Checked = CBool(TempValue)
                            Case "Ask before overwriting ZIP file"
                                MenuAskBeforeOverwritingZIPFile.Checked = CBool(TempValue)
                                CheckBoxAskBeforeOverwritingZIPFile.Checked = CBool(TempValue)
                            Case "Ask before overwriting file selections files"
                                MenuAskBeforeOverwritingFileSelectionsFiles.Checked = CBool(TempValue)
                                CheckBoxAskBeforeOverwritingFileSelectionsFiles.Checked = CBool(TempValue)
                            ' The doubled quotes are VB escapes, so the file line must hold the
                            ' button names in single double quotes, worded exactly as in these
                            ' Case strings.
                            Case "Join buttons ""Separate ROM files"" and ""Add ROMs in ZIP file"""
                                MenuJoinButtons12.Checked = CBool(TempValue)
                                CheckBoxJoinButtons12.Checked = CBool(TempValue)
                            Case "Join buttons ""Add ROMs In ZIP file"" and ""Execute external command"""
                                MenuJoinButtons23.Checked = CBool(TempValue)
                                CheckBoxJoinButtons23.Checked = CBool(TempValue)
                            Case "Join all three above buttons"
                                MenuJoinButtons123.Checked = CBool(TempValue)
                                CheckBoxJoinButtons123.Checked = CBool(TempValue)
                        End Select
                    End If

                    ' Each topic block tests TempTopic on its own; at most one matches, since
                    ' TempTopic holds a single header.
                    If TempTopic = "ROM FILES" Then
                        Select Case TempParameter
                            Case "ROMs list protection"
                                CheckBoxProtectROMsList.Checked = CBool(TempValue)
                            Case "ROMs list color"
                                ' The parsed color goes to both the default row style and the area
                                ' behind the rows, so an empty list and its rows share one color.
                                DataGridViewROMsList.RowsDefaultCellStyle.BackColor = GetColorFromSettingValue(TempValue)
                                DataGridViewROMsList.BackgroundColor = GetColorFromSettingValue(TempValue)
                            Case "ROMs list font color"
                                DataGridViewROMsList.ForeColor = GetColorFromSettingValue(TempValue)
                            Case "ROMs list grid"
                                CheckBoxROMsListGrid.Checked = CBool(TempValue)
                        End Select
                    End If

                    If TempTopic = "UNIFIED ROM" Then
                        Select Case TempParameter
                            Case "Unified ROM selection protection"
                                CheckBoxUnifiedROMLock.Checked = CBool(TempValue)
                            Case "Unified ROM selection color"
                                LabelUnifiedROMFilename.BackColor = GetColorFromSettingValue(TempValue)
                                ' The size and path labels copy the filename label's back color
                                ' instead of parsing the value again, while the font color below
                                ' is set on the filename label only.
                                LabelUnifiedROMSizeBytes.BackColor = LabelUnifiedROMFilename.BackColor
                                LabelUnifiedROMPath.BackColor = LabelUnifiedROMFilename.BackColor
                            Case "Unified ROM selection font color"
                                LabelUnifiedROMFilename.ForeColor = GetColorFromSettingValue(TempValue)
                        End Select
                    End If

                    If TempTopic = "ZIP FILE" Then
                        Select Case TempParameter
                            Case "ZIP file selection protection"
                                CheckBoxZIPFileLock.Checked = CBool(TempValue)
                            Case "ZIP file selection color"
                                LabelZIPFileFilename.BackColor = GetColorFromSettingValue(TempValue)
                                ' Same pattern as the unified ROM block: the filename label's
                                ' parsed color is copied to the size and path labels, and the font
                                ' color reaches only the filename label.
                                LabelZIPFileSizeBytes.BackColor = LabelZIPFileFilename.BackColor
                                LabelZIPFilePath.BackColor = LabelZIPFileFilename.BackColor
                            Case "ZIP file selection font color"
                                LabelZIPFileFilename.ForeColor = GetColorFromSettingValue(TempValue)
                        End Select
                    End If

                    If TempTopic = "EXTERNAL COMMAND" Then
                        Select Case TempParameter
                            Case "External command field protection"
                                CheckBoxExternalCommandLock.Checked = CBool(TempValue)
                            Case "External command field color"
                                TextBoxExternalCommand.BackColor = GetColorFromSettingValue(TempValue)
                                ' The second label takes the text box's back color, so the field
                                ' and its label share one color.
                                LabelExternalCommand2.BackColor = TextBoxExternalCommand.BackColor
                            Case "External command field font color"
                                TextBoxExternalCommand.ForeColor = GetColorFromSettingValue(TempValue)
                        End Select
                    End If

                End If
            End While

            ' Close the StreamReader
            StreamReaderObject.Close()

            ' The confirmation is written only after the whole file has been read, using the Greek
            ' or English text held here, or otherwise the custom language's "LoadSettings1" entry.
            If Language = "Greek" Then
                AppendToConsole("Φορτώθηκαν οι αποθηκευμένες ρυθμίσεις.", "White", False)
            ElseIf Language = "English" Then
                AppendToConsole("The saved settings were loaded.", "White", False)
            Else
                AppendToConsole(GetCustomLanguageValue("LoadSettings1"), "White", False)
            End If
        Else
            If Language = "Greek" Then
                AppendToConsole("Το αρχείο ρυθμίσεων (" & SettingsFileFilename & ") δεν υπάρχει.", "Red", False)
            ElseIf Language = "English" Then
                AppendToConsole("The settings file (" & SettingsFileFilename & ") does not exist.", "Red", False)
            Else
                ' The custom message marks the file name's position with "<6666>", which is
                ' replaced by SettingsFileFilename before the message is printed in red.
                AppendToConsole(Replace(GetCustomLanguageValue("LoadSettings2"), "<6666>", SettingsFileFilename), "Red", False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Uses the same reading, hyphen and splitting rules as LoadSettings but changes only three
    ''' menu items under "GENERAL SETTINGS"; their check boxes are left alone, and a missing file
    ''' produces no message.
    ''' </summary>
    Private Sub LoadStartupSettings()
        ' A subroutine to load only settings from a settings file that are needed for the program startup

        If System.IO.File.Exists(SettingsFileFullPath) Then

            ' Create a StreamReader
            Dim StreamReaderObject As New StreamReader(SettingsFileFullPath)

            ' Read settings from the settings file
            Dim TempLine As String
            Dim TempTopic As String = ""
            While StreamReaderObject.Peek <> -1

                ' Read line
                TempLine = StreamReaderObject.ReadLine()

                ' Ignoring empty lines and lines with a hyphen, usually used as separators
                While Len(TempLine) > Len(Replace(TempLine, "--", "-"))
                    TempLine = Replace(TempLine, "--", "-")
                End While
                If TempLine = "-" Then TempLine = ""

                ' Lines that connote the start of a new topic
                If TempLine = "GENERAL SETTINGS" OrElse
                   TempLine = "ROM FILES" OrElse
                   TempLine = "UNIFIED ROM" OrElse
                   TempLine = "ZIP FILE" OrElse
                   TempLine = "EXTERNAL COMMAND" Then

                    ' Memorize the current topic
                    TempTopic = TempLine

                    ' If the line is not empty and contains a colon
                ElseIf TempLine <> "" And Len(TempLine) > Len(Replace(TempLine, ": ", "")) Then

                    ' Split the line into the parameter name and its value
                    Dim aTempLineData() As String
                    Dim TempParameter As String
                    Dim TempValue As String
                    aTempLineData = Split(TempLine, ": ")
                    TempParameter = aTempLineData(0)
                    TempValue = aTempLineData(1)

                    ' General settings
                    If TempTopic = "GENERAL SETTINGS" Then

                        ' Every other name, and every line under another topic, is read and
                        ' discarded here, so this routine never changes sections, colors, language
                        ' or any check box.
                        Select Case TempParameter
                            Case "Load settings at startup"
                                MenuLoadSettingsAtStartup.Checked = CBool(TempValue)
                            Case "Load most recent file selections file at startup"
                                MenuLoadMostRecentFileSelectionsFileAtStartup.Checked = CBool(TempValue)
                            Case "Show tips and tricks at startup"
                                MenuShowTipsAndTricksAtStartup.Checked = CBool(TempValue)
                        End Select
                    End If
                End If
            End While

            ' Close the StreamReader
            StreamReaderObject.Close()
        End If

    End Sub

    ''' <summary>
    ''' Returns False for an empty string; otherwise the result depends only on whether ExtractPath
    ''' raises an exception, and its return value is not used.
    ''' </summary>
    Private Function IsValidPath(ByVal Path As String) As Boolean
        If Path = "" Then
            IsValidPath = False
        Else
            ' Mid from position Len returns the last character, so a path ending in a backslash
            ' gets "1" appended: "C:\Games\" is tested as "C:\Games\1" and no longer ends in a
            ' separator.
            If Mid(Path, Len(Path)) = "\" Then Path = Path & "1"
            Try
                Dim aValidPath As String = ExtractPath(Path)
                IsValidPath = True
            Catch ex As Exception
                IsValidPath = False
                Exit Function
            End Try
        End If
    End Function

End Class
