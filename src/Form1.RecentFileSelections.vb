' Manages a recent file selections list stored under a registry path as numbered subkeys, each
' holding Epoch, Counter and Path values. It also saves a selections file and collapses or expands
' the form's sections. RefreshRecentFileSelections is the hub: it reads the subkeys into
' RecentFileSelectionsList as Epoch, Counter and Path joined by Delimiter, sorts them newest
' first, writes them back, fills the menu items and clears the last slot. AddRecentFileSelection
' writes a new entry into that last slot, so the refresh sorts it to the top and drops the oldest.
' The collapse handlers disable the file selections menus, and only the expand handlers can
' re-enable them, and only once all five sections are expanded.
Imports System.IO.File
Imports System.IO.Path
Imports System.IO.FileStream
Imports System.IO
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Picks the dialog texts by Language, taking any language other than Greek and English from
    ''' GetCustomLanguageValue, then saves through SaveFileSelections. An existing file is replaced
    ''' without asking unless MenuAskBeforeOverwritingFileSelectionsFiles is checked; a cancelled
    ''' dialog saves nothing.
    ''' </summary>
    Private Sub MenuSaveFileSelections_Click(sender As Object, e As EventArgs) Handles MenuSaveFileSelections.Click
        ' Save file selections file
        If Language = "Greek" Then
            SaveFileDialog1.Title = "Αποθήκευση αρχείου επιλογών αρχείων"
            SaveFileDialog1.Filter = "Αρχεία επιλογών αρχείων Tile Mixer (*.tmfs)|*.tmfs"
        ElseIf Language = "English" Then
            SaveFileDialog1.Title = "Save file selections file"
            SaveFileDialog1.Filter = "Tile Mixer file selections files (*.tmfs)|*.tmfs"
        Else
            SaveFileDialog1.Title = GetCustomLanguageValue("SaveTMFS")
            SaveFileDialog1.Filter = GetCustomLanguageValue("TMFS") & " (*.tmfs)|*.tmfs"
        End If
        SaveFileDialog1.DefaultExt = "tmfs"
        ' Clearing the name keeps a previously chosen path from being offered again.
        SaveFileDialog1.FileName = ""
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            If IO.File.Exists(SaveFileDialog1.FileName) = True Then
                If MenuAskBeforeOverwritingFileSelectionsFiles.Checked = True Then
                    If Language = "Greek" Then
                        MyMsgBox("Το αρχείο επιλογών αρχείων (" & GetFileName(SaveFileDialog1.FileName) & ") υπάρχει ήδη. Θέλετε να το αντικαταστήσετε;", "Question", "YesNo", "")
                    ElseIf Language = "English" Then
                        MyMsgBox("The unified file (" & GetFileName(SaveFileDialog1.FileName) & ") already exists. Do you want to replace it?", "Question", "YesNo", "")
                    Else
                        ' The custom text carries the placeholder <6666>, which is replaced by the
                        ' file name.
                        MyMsgBox(Strings.Replace(GetCustomLanguageValue("UnifiedFileExists"), "<6666>", GetFileName(SaveFileDialog1.FileName)), "Question", "YesNo", "")
                    End If
                    ' MyMsgBox leaves the user's answer in MsgBoxReply; any answer other than Yes
                    ' leaves the existing file untouched.
                    If MsgBoxReply = DialogResult.Yes Then
                        SaveFileSelections(SaveFileDialog1.FileName)
                    End If
                Else
                    SaveFileSelections(SaveFileDialog1.FileName)
                End If
            Else
                SaveFileSelections(SaveFileDialog1.FileName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Collapses the settings group to just above CheckBoxAlwaysOnTop and greys its label; the file
    ''' selections menus are disabled while any section is collapsed.
    ''' </summary>
    Private Sub PictureBoxSettingsMinus_Click(sender As Object, e As EventArgs) Handles PictureBoxSettingsMinus.Click
        Me.SuspendLayout()
        PictureBoxSettingsMinus.Visible = False
        PictureBoxSettingsPlus.Visible = True
        LabelSettings.ForeColor = Color.DarkGray
        MenuClearFileSelections.Enabled = False
        MenuOpenFileSelections.Enabled = False
        RecentFileSelections.Enabled = False
        GroupBoxSettings.Height = CheckBoxAlwaysOnTop.Top + 1

        ' FixTopPositionOfControls runs both before and after the grid height is recomputed, so
        ' the height is worked out from the collapsed layout and the positions then take the new
        ' height into account.
        FixTopPositionOfControls()
        DataGridViewROMsList.Height = DataGridViewROMsListHeight()
        FixTopPositionOfControls()
        ResizeDataGridViewROMsList()
        Me.ResumeLayout()
    End Sub
    ''' <summary>
    ''' Expands the settings group to 8 pixels below CheckBoxShowTipsAndTricksAtStartup. The menus
    ''' come back only if the other four sections are expanded too; the settings icon is left out of
    ''' the check because it has just been made visible.
    ''' </summary>
    Private Sub PictureBoxSettingsPlus_Click(sender As Object, e As EventArgs) Handles PictureBoxSettingsPlus.Click
        Me.SuspendLayout()
        PictureBoxSettingsMinus.Visible = True
        PictureBoxSettingsPlus.Visible = False
        LabelSettings.ForeColor = GroupBoxLanguage.ForeColor
        If PictureBoxROMFilesMinus.Visible = True And PictureBoxUnifiedROMMinus.Visible = True And PictureBoxZIPFileMinus.Visible = True And PictureBoxExternalCommandMinus.Visible = True Then
            ' The clear and save items are left to EnableDisableClearSaveFileSelections rather
            ' than enabled outright, and the refresh rebuilds the recent list so its menu is
            ' enabled only when it has a visible entry.
            EnableDisableClearSaveFileSelections()
            MenuOpenFileSelections.Enabled = True
            RefreshRecentFileSelections()
        End If
        GroupBoxSettings.Height = CheckBoxShowTipsAndTricksAtStartup.Top + CheckBoxShowTipsAndTricksAtStartup.Height + 8
        FixTopPositionOfControls()
        DataGridViewROMsList.Height = DataGridViewROMsListHeight()
        FixTopPositionOfControls()
        ResizeDataGridViewROMsList()
        Me.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Collapses the ROM files section; unlike the other sections no group box is shrunk, and only
    ''' the grid height is recomputed after the icons are swapped.
    ''' </summary>
    Private Sub PictureBoxROMFilesMinus_Click(sender As Object, e As EventArgs) Handles PictureBoxROMFilesMinus.Click
        Me.SuspendLayout()
        PictureBoxROMFilesMinus.Visible = False
        PictureBoxROMFilesPlus.Visible = True
        LabelROMFiles.ForeColor = Color.DarkGray
        MenuClearFileSelections.Enabled = False
        MenuOpenFileSelections.Enabled = False
        RecentFileSelections.Enabled = False

        DataGridViewROMsList.Height = DataGridViewROMsListHeight()
        FixTopPositionOfControls()
        Me.ResumeLayout()
    End Sub
    ''' <summary>
    ''' The five-way check means that expanding one section while another is still collapsed leaves
    ''' the file selections menus disabled.
    ''' </summary>
    Private Sub PictureBoxROMFilesPlus_Click(sender As Object, e As EventArgs) Handles PictureBoxROMFilesPlus.Click
        Me.SuspendLayout()
        PictureBoxROMFilesMinus.Visible = True
        PictureBoxROMFilesPlus.Visible = False
        LabelROMFiles.ForeColor = GroupBoxLanguage.ForeColor
        If PictureBoxSettingsMinus.Visible = True And PictureBoxROMFilesMinus.Visible = True And PictureBoxUnifiedROMMinus.Visible = True And PictureBoxZIPFileMinus.Visible = True And PictureBoxExternalCommandMinus.Visible = True Then
            EnableDisableClearSaveFileSelections()
            MenuOpenFileSelections.Enabled = True
            RefreshRecentFileSelections()
        End If
        DataGridViewROMsList.Height = DataGridViewROMsListHeight()
        FixTopPositionOfControls()
        Me.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Collapses the unified ROM group to just above CheckBoxUnifiedROMLock.
    ''' </summary>
    Private Sub PictureBoxUnifiedROMMinus_Click(sender As Object, e As EventArgs) Handles PictureBoxUnifiedROMMinus.Click
        Me.SuspendLayout()
        PictureBoxUnifiedROMMinus.Visible = False
        PictureBoxUnifiedROMPlus.Visible = True
        LabelUnifiedROM.ForeColor = Color.DarkGray
        MenuClearFileSelections.Enabled = False
        MenuOpenFileSelections.Enabled = False
        RecentFileSelections.Enabled = False
        GroupBoxUnifiedROM.Height = CheckBoxUnifiedROMLock.Top + 1
        DataGridViewROMsList.Height = DataGridViewROMsListHeight()
        FixTopPositionOfControls()
        ResizeDataGridViewROMsList()
        Me.ResumeLayout()
    End Sub
    Private Sub PictureBoxUnifiedROMPlus_Click(sender As Object, e As EventArgs) Handles PictureBoxUnifiedROMPlus.Click
        Me.SuspendLayout()
        PictureBoxUnifiedROMMinus.Visible = True
        PictureBoxUnifiedROMPlus.Visible = False
        LabelUnifiedROM.ForeColor = GroupBoxLanguage.ForeColor
        If PictureBoxSettingsMinus.Visible = True And PictureBoxROMFilesMinus.Visible = True And PictureBoxUnifiedROMMinus.Visible = True And PictureBoxZIPFileMinus.Visible = True And PictureBoxExternalCommandMinus.Visible = True Then
            EnableDisableClearSaveFileSelections()
            MenuOpenFileSelections.Enabled = True
            RefreshRecentFileSelections()
        End If
        ' The expanded height reaches 8 pixels below LabelUnifiedROMFilename, the group's bottom
        ' control.
        GroupBoxUnifiedROM.Height = LabelUnifiedROMFilename.Top + LabelUnifiedROMFilename.Height + 8
        DataGridViewROMsList.Height = DataGridViewROMsListHeight()
        FixTopPositionOfControls()
        ResizeDataGridViewROMsList()
        ' The height, position and resize pass is run a second time, so the second height
        ' computation starts from the positions and grid size set by the first.
        DataGridViewROMsList.Height = DataGridViewROMsListHeight()
        FixTopPositionOfControls()
        ResizeDataGridViewROMsList()
        Me.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Collapses the ZIP file group to just above CheckBoxZIPFileLock, as the other collapse
    ''' handlers do.
    ''' </summary>
    Private Sub PictureBoxZIPFileMinus_Click(sender As Object, e As EventArgs) Handles PictureBoxZIPFileMinus.Click
        Me.SuspendLayout()
        PictureBoxZIPFileMinus.Visible = False
        PictureBoxZIPFilePlus.Visible = True
        LabelZIPFile.ForeColor = Color.DarkGray
        MenuClearFileSelections.Enabled = False
        MenuOpenFileSelections.Enabled = False
        RecentFileSelections.Enabled = False
        GroupBoxZIPFile.Height = CheckBoxZIPFileLock.Top + 1
        DataGridViewROMsList.Height = DataGridViewROMsListHeight()
        FixTopPositionOfControls()
        ResizeDataGridViewROMsList()
        Me.ResumeLayout()
    End Sub
    ''' <summary>
    ''' Mirrors the unified ROM expand handler, with LabelZIPFileFilename as the bottom edge and the
    ''' same double layout pass.
    ''' </summary>
    Private Sub PictureBoxZIPFilePlus_Click(sender As Object, e As EventArgs) Handles PictureBoxZIPFilePlus.Click
        Me.SuspendLayout()
        PictureBoxZIPFileMinus.Visible = True
        PictureBoxZIPFilePlus.Visible = False
        LabelZIPFile.ForeColor = GroupBoxLanguage.ForeColor
        If PictureBoxSettingsMinus.Visible = True And PictureBoxROMFilesMinus.Visible = True And PictureBoxUnifiedROMMinus.Visible = True And PictureBoxZIPFileMinus.Visible = True And PictureBoxExternalCommandMinus.Visible = True Then
            EnableDisableClearSaveFileSelections()
            MenuOpenFileSelections.Enabled = True
            RefreshRecentFileSelections()
        End If
        GroupBoxZIPFile.Height = LabelZIPFileFilename.Top + LabelZIPFileFilename.Height + 8
        DataGridViewROMsList.Height = DataGridViewROMsListHeight()
        FixTopPositionOfControls()
        ResizeDataGridViewROMsList()
        DataGridViewROMsList.Height = DataGridViewROMsListHeight()
        FixTopPositionOfControls()
        ResizeDataGridViewROMsList()
        Me.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Collapses the external command group to just above CheckBoxExternalCommandLock.
    ''' </summary>
    Private Sub PictureBoxExternalCommandMinus_Click(sender As Object, e As EventArgs) Handles PictureBoxExternalCommandMinus.Click
        Me.SuspendLayout()
        PictureBoxExternalCommandMinus.Visible = False
        PictureBoxExternalCommandPlus.Visible = True
        LabelExternalCommand.ForeColor = Color.DarkGray
        MenuClearFileSelections.Enabled = False
        MenuOpenFileSelections.Enabled = False
        RecentFileSelections.Enabled = False
        GroupBoxExternalCommand.Height = CheckBoxExternalCommandLock.Top + 1
        DataGridViewROMsList.Height = DataGridViewROMsListHeight()
        FixTopPositionOfControls()
        ResizeDataGridViewROMsList()
        Me.ResumeLayout()
    End Sub
    ''' <summary>
    ''' Expands to 8 pixels below LabelExternalCommand2 and runs the layout pass twice, like the
    ''' other expand handlers.
    ''' </summary>
    Private Sub PictureBoxExternalCommandPlus_Click(sender As Object, e As EventArgs) Handles PictureBoxExternalCommandPlus.Click
        Me.SuspendLayout()
        PictureBoxExternalCommandMinus.Visible = True
        PictureBoxExternalCommandPlus.Visible = False
        LabelExternalCommand.ForeColor = GroupBoxLanguage.ForeColor
        If PictureBoxSettingsMinus.Visible = True And PictureBoxROMFilesMinus.Visible = True And PictureBoxUnifiedROMMinus.Visible = True And PictureBoxZIPFileMinus.Visible = True And PictureBoxExternalCommandMinus.Visible = True Then
            EnableDisableClearSaveFileSelections()
            MenuOpenFileSelections.Enabled = True
            RefreshRecentFileSelections()
        End If
        GroupBoxExternalCommand.Height = LabelExternalCommand2.Top + LabelExternalCommand2.Height + 8
        DataGridViewROMsList.Height = DataGridViewROMsListHeight()
        FixTopPositionOfControls()
        ResizeDataGridViewROMsList()
        DataGridViewROMsList.Height = DataGridViewROMsListHeight()
        FixTopPositionOfControls()
        ResizeDataGridViewROMsList()
        Me.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Returns the seconds elapsed since 1970-01-01 by the local clock (DateTime.Now, not UTC),
    ''' fractional part included, formatted in the current culture. The value serves as the sort key
    ''' for recent entries, e.g. "1700000100.5" sorts ahead of "1700000050.2".
    ''' </summary>
    Function CurrentEpoch() As String
        CurrentEpoch = DateTime.Now.Subtract(New DateTime(1970, 1, 1, 0, 0, 0)).TotalSeconds.ToString()
    End Function

    ''' <summary>
    ''' Fills slot i of RecentFileSelectionsList from subkey i+1 as Epoch, Counter and Path joined
    ''' by Delimiter. A missing subkey makes Registry.GetValue return Nothing, which concatenates as
    ''' empty, so the entry becomes two bare delimiters and is turned into a zero epoch and counter
    ''' with an empty path. If a read throws, the slot keeps what it held before.
    ''' </summary>
    Private Sub GetRecentFileSelections()
        ' Obtain recent file selections
        Dim i As Integer
        For i = 0 To RecentFileSelectionsList.Length - 1
            Try
                ' i + 1 is evaluated before the concatenation, so slots 0 to Length-1 map to
                ' subkeys 1 to Length.
                RecentFileSelectionsList(i) = Registry.GetValue(RegistryPathRecentFileSelections & "\" & i + 1, "Epoch", "") & Delimiter & Registry.GetValue(RegistryPathRecentFileSelections & "\" & i + 1, "Counter", "") & Delimiter & Registry.GetValue(RegistryPathRecentFileSelections & "\" & i + 1, "Path", "")
            Catch ex As Exception
            End Try
            If RecentFileSelectionsList(i) = Delimiter & Delimiter Then RecentFileSelectionsList(i) = "0" & Delimiter & "0" & Delimiter
        Next
    End Sub

    ''' <summary>
    ''' Records RecentFileSelection as opened now. Any entry already holding the same path gives up
    ''' its counter and is cleared. The new entry is then written into subkey Length with the
    ''' current epoch and that counter plus one, and the closing refresh sorts it to the top. For
    ''' example, a path opened 3 times comes back as the newest entry with counter 4, while a new
    ''' path starts at 1.
    ''' </summary>
    Private Sub AddRecentFileSelection(ByVal RecentFileSelection As String)
        RefreshRecentFileSelections()
        Dim i As Integer, splits() As String, epoch As String, counter As Integer = 0
        For i = 0 To RecentFileSelectionsList.Length - 1
            splits = Split(RecentFileSelectionsList(i), Delimiter)
            ' Entries always have three fields, because GetRecentFileSelections joins three
            ' values, so splits(2) is the path.
            If splits(2) = RecentFileSelection Then
                Try
                    counter = CInt(splits(1))
                Catch ex As Exception
                End Try
                RemoveRecentFileSelection(RecentFileSelection)
            End If
        Next
        ' Writing into subkey Length, the slot the menu never shows, lets the refresh place the
        ' entry by its epoch rather than by slot.
        epoch = CurrentEpoch()
        Registry.SetValue(RegistryPathRecentFileSelections & "\" & RecentFileSelectionsList.Length, "Epoch", epoch)
        Registry.SetValue(RegistryPathRecentFileSelections & "\" & RecentFileSelectionsList.Length, "Counter", CStr(counter + 1))
        Registry.SetValue(RegistryPathRecentFileSelections & "\" & RecentFileSelectionsList.Length, "Path", RecentFileSelection)
        RefreshRecentFileSelections()
    End Sub

    ''' <summary>
    ''' Clears each slot whose path equals RecentFileSelection by setting epoch and counter to "0"
    ''' and path to empty; the closing refresh sorts these zero epochs to the bottom and keeps them
    ''' off the menu.
    ''' </summary>
    Private Sub RemoveRecentFileSelection(ByVal RecentFileSelection As String)
        RefreshRecentFileSelections()
        Dim i As Integer, splits() As String
        For i = 0 To RecentFileSelectionsList.Length - 1
            splits = Split(RecentFileSelectionsList(i), Delimiter)
            If splits(2) = RecentFileSelection Then
                Registry.SetValue(RegistryPathRecentFileSelections & "\" & i + 1, "Epoch", "0")
                Registry.SetValue(RegistryPathRecentFileSelections & "\" & i + 1, "Counter", "0")
                Registry.SetValue(RegistryPathRecentFileSelections & "\" & i + 1, "Path", "")
            End If
        Next
        RefreshRecentFileSelections()
    End Sub

    Private Sub RefreshRecentFileSelections()
        ' Refresh recent file selections list
        Dim i As Integer, j As Integer, splits() As String
        ' Both working arrays match the list length, while RecentFileSelectionsItems holds 20 menu
        ' items and the menu loop stops at Length-2, so the loop relies on the list having at most
        ' 21 slots.
        Dim RecentFileSelectionsScratch(0 To RecentFileSelectionsList.Length - 1) As String
        Dim RecentFileSelectionsSort(0 To RecentFileSelectionsList.Length - 1) As String
        Dim RecentFileSelectionsItems() = New ToolStripMenuItem() {MenuRecentFileSelection1, MenuRecentFileSelection2, MenuRecentFileSelection3, MenuRecentFileSelection4, MenuRecentFileSelection5, MenuRecentFileSelection6, MenuRecentFileSelection7, MenuRecentFileSelection8, MenuRecentFileSelection9, MenuRecentFileSelection10, MenuRecentFileSelection11, MenuRecentFileSelection12, MenuRecentFileSelection13, MenuRecentFileSelection14, MenuRecentFileSelection15, MenuRecentFileSelection16, MenuRecentFileSelection17, MenuRecentFileSelection18, MenuRecentFileSelection19, MenuRecentFileSelection20}

        ' Call GetRecentFileSelections sub to read HKCU Registry path and create/update RecentFileSelectionsList
        GetRecentFileSelections()

        ' Write array RecentFileSelectionsList to registry
        For i = 0 To RecentFileSelectionsList.Length - 1
            RecentFileSelectionsScratch(i) = RecentFileSelectionsList(i)
            splits = Split(RecentFileSelectionsList(i), Delimiter)
            ' This first write-back stores the normalized entries, so a missing subkey is
            ' recreated with epoch and counter "0", since Registry.SetValue creates absent keys.
            Registry.SetValue(RegistryPathRecentFileSelections & "\" & i + 1, "Epoch", splits(0))
            Registry.SetValue(RegistryPathRecentFileSelections & "\" & i + 1, "Counter", splits(1))
            Registry.SetValue(RegistryPathRecentFileSelections & "\" & i + 1, "Path", splits(2))
        Next

        ' Sort RecentFileSelectionsScratch(i)
        For i = 0 To RecentFileSelectionsScratch.Length - 1
            ' An entry with an empty epoch starts with Delimiter; prefixing "0" gives it the
            ' lowest sort key.
            If Mid(RecentFileSelectionsScratch(i), 1, Len(Delimiter)) = Delimiter Then
                RecentFileSelectionsScratch(i) = "0" & RecentFileSelectionsScratch(i)
            End If
            splits = Split(RecentFileSelectionsScratch(i), Delimiter)
            RecentFileSelectionsSort(i) = splits(0)
        Next
        ' Array.Sort compares the epochs as strings, by characters rather than numeric value; with
        ' epochs of equal digit count that matches time order, and "0" sorts first. Reversing puts
        ' the newest first, e.g. "0", "1700000050.2", "1700000100.5" becomes "1700000100.5",
        ' "1700000050.2", "0".
        Array.Sort(RecentFileSelectionsSort)
        Array.Reverse(RecentFileSelectionsSort)
        For i = 0 To RecentFileSelectionsSort.Length - 1
            For j = 0 To RecentFileSelectionsScratch.Length - 1
                ' Each sorted epoch is matched against the start of the scratch entries. A matched
                ' entry is prefixed with "99999999", so it no longer begins with its epoch and is
                ' not picked again for a later position.
                If Mid(RecentFileSelectionsScratch(j), 1, Len(RecentFileSelectionsSort(i))) = RecentFileSelectionsSort(i) Then
                    RecentFileSelectionsList(i) = RecentFileSelectionsScratch(j)
                    RecentFileSelectionsScratch(j) = "99999999" & RecentFileSelectionsScratch(j)
                End If
            Next
        Next

        ' Write array RecentFileSelectionsList to registry, with most recent files at the top
        For i = 0 To RecentFileSelectionsList.Length - 1
            ' This second write-back stores the sorted order, so subkey 1 holds the newest entry.
            splits = Split(RecentFileSelectionsList(i), Delimiter)
            Registry.SetValue(RegistryPathRecentFileSelections & "\" & i + 1, "Epoch", splits(0))
            Registry.SetValue(RegistryPathRecentFileSelections & "\" & i + 1, "Counter", splits(1))
            Registry.SetValue(RegistryPathRecentFileSelections & "\" & i + 1, "Path", splits(2))
        Next

        ' Call GetRecentFileSelections sub to read HKCU Registry path and create/update RecentFileSelectionsList
        GetRecentFileSelections()

        ' Add Recent file selections to menu
        RecentFileSelections.Enabled = False
        ' Only the first Length-1 slots reach the menu; after sorting, the last slot holds the
        ' oldest entry and is wiped by ClearLastRecentFileSelection below. The recent menu stays
        ' disabled unless at least one item is shown.
        For i = 0 To RecentFileSelectionsList.Length - 2
            RecentFileSelectionsItems(i).Visible = False
            splits = Split(RecentFileSelectionsList(i), Delimiter)
            ' Slots with a zero epoch or an empty path stay hidden, which covers every cleared or
            ' unused slot.
            If splits(0) <> "0" And splits(2) <> "" Then
                ' The text takes the form "1. " followed by the path; the click handlers rely on
                ' this ". " separator to recover the path.
                RecentFileSelectionsItems(i).Text = i + 1 & ". " & splits(2)
                If Language = "Greek" Then
                    ' CDbl parses the stored counter, and a counter of 1 gets the singular
                    ' wording.
                    If CDbl(splits(1)) = 1 Then
                        RecentFileSelectionsItems(i).ToolTipText = "Το αρχείο " & GetFileName(splits(2)) & " έχει ανοιχτεί μία φορά"
                    Else
                        RecentFileSelectionsItems(i).ToolTipText = "Το αρχείο " & GetFileName(splits(2)) & " έχει ανοιχτεί " & splits(1) & " φορές"
                    End If
                ElseIf Language = "English" Then
                    If CDbl(splits(1)) = 1 Then
                        RecentFileSelectionsItems(i).ToolTipText = "File " & GetFileName(splits(2)) & " has been opened one time"
                    Else
                        RecentFileSelectionsItems(i).ToolTipText = "File " & GetFileName(splits(2)) & " has been opened " & splits(1) & " times"
                    End If
                Else
                    If CDbl(splits(1)) = 1 Then
                        RecentFileSelectionsItems(i).ToolTipText = Strings.Replace(GetCustomLanguageValue("RefreshRecentFileSelections1"), "<6666>", GetFileName(splits(2)))
                    Else
                        ' Custom texts use <7777> for the count and <6666> for the file name.
                        RecentFileSelectionsItems(i).ToolTipText = Strings.Replace(Strings.Replace(GetCustomLanguageValue("RefreshRecentFileSelections2"), "<7777>", splits(1)), "<6666>", GetFileName(splits(2)))
                    End If
                End If
                RecentFileSelectionsItems(i).Visible = True
                RecentFileSelections.Enabled = True
            End If
        Next
        ' Wiping the last slot frees it for the next AddRecentFileSelection, so the list keeps at
        ' most Length-1 entries.
        ClearLastRecentFileSelection()
    End Sub

    ''' <summary>
    ''' Resets subkey Length, the hidden staging slot, to a zero epoch, a zero counter and an empty
    ''' path.
    ''' </summary>
    Private Sub ClearLastRecentFileSelection()
        Registry.SetValue(RegistryPathRecentFileSelections & "\" & RecentFileSelectionsList.Length, "Epoch", "0")
        Registry.SetValue(RegistryPathRecentFileSelections & "\" & RecentFileSelectionsList.Length, "Counter", "0")
        Registry.SetValue(RegistryPathRecentFileSelections & "\" & RecentFileSelectionsList.Length, "Path", "")
    End Sub

    ''' <summary>
    ''' Deletes subkeys 1 to Length under the current user hive; the "HKEY_CURRENT_USER\" prefix is
    ''' stripped because DeleteSubKey on Registry.CurrentUser takes a path relative to that hive.
    ''' DeleteSubKey throws when a subkey is absent, and one Try wraps the whole loop, so the first
    ''' such exception ends the deletions. The refresh afterwards recreates the subkeys with zero
    ''' values and hides every menu item.
    ''' </summary>
    Private Sub MenuClearAllRecentFileSelections_Click(sender As Object, e As EventArgs) Handles MenuClearAllRecentFileSelections.Click
        ' Clear all recent file selections
        Try
            For i As Integer = 1 To RecentFileSelectionsList.Length
                Registry.CurrentUser.DeleteSubKey(Strings.Replace(RegistryPathRecentFileSelections & "\" & i, "HKEY_CURRENT_USER\", ""))
            Next
        Catch ex As Exception
        End Try
        If Language = "Greek" Then
            AppendToConsole("Η λίστα πρόσφατων αρχείων επιλογών αρχείων καθαρίστηκε.", "White", False)
        ElseIf Language = "English" Then
            AppendToConsole("Recent file selections list was cleared.", "White", False)
        Else
            AppendToConsole(GetCustomLanguageValue("AllRecentFileSelectionsCleared"), "White", False)
        End If
        RefreshRecentFileSelections()
    End Sub

    ''' <summary>
    ''' The menu text is "N. path"; InStr finds the first ". " and Mid starts two characters after
    ''' it, so "3. C:\a.tmfs" gives InStr 2, Mid from 4, and the path "C:\a.tmfs".
    ''' </summary>
    Private Sub MenuRecentFileSelection1_Click(sender As Object, e As EventArgs) Handles MenuRecentFileSelection1.Click
        ' Open selected recent file selections file
        LoadFileSelections(Mid(MenuRecentFileSelection1.Text, InStr(MenuRecentFileSelection1.Text, ". ") + 2))
    End Sub

    ''' <summary>
    ''' Uses the same path extraction as the first item, applied to the second menu entry.
    ''' </summary>
    Private Sub MenuRecentFileSelection2_Click(sender As Object, e As EventArgs) Handles MenuRecentFileSelection2.Click
        ' Open selected recent file selections file
        LoadFileSelections(Mid(MenuRecentFileSelection2.Text, InStr(MenuRecentFileSelection2.Text, ". ") + 2))
    End Sub

End Class
