' Handles files dropped onto the ROM list grid, the unified ROM labels, the ZIP file labels and
' the external command box, and loads or removes a custom interface language kept in the registry.
' The DragEnter handlers accept only file drops. The DragDrop handlers take the dropped path or
' paths and refuse folders with a message in the current language. They then fill the filename,
' size and path fields and refresh the dependent buttons. A custom language file is validated,
' written value by value under a registry key named after the language, and read back through
' GetCustomLanguageValue. Every user-facing text is chosen by comparing Language with "Greek" and
' "English"; any other value falls back to the registry strings.
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Works in two passes over the dropped items. The first pass rejects the whole drop if any
    ''' item is a folder. The second pass adds each file that CheckIfROMFileIsInROMsList reports as
    ''' not yet listed, with its name, size and directory.
    ''' </summary>
    Private Sub DataGridViewROMsList_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DataGridViewROMsList.DragDrop
        Dim dataArray() As Object
        Dim i As Integer
        Dim line As Integer
        Dim File As String
        Dim Size As String
        Dim Path As String
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            'Get string array containing one element per dropped file.
            dataArray = CType(e.Data.GetData(DataFormats.FileDrop), Object())

            'Check if any of the files is a folder
            For i = 0 To dataArray.Length - 1
                ' A single folder anywhere in the drop aborts before any row is written, so a
                ' mixed drop of files and folders adds nothing.
                If IO.Directory.Exists(dataArray(i).ToString()) Then

                    'Error message concerning dropped folder in ROMs list datagrid view
                    If Language = "Greek" Then
                        AppendToConsole("Δεν μπορείτε να επιλέξετε φάκελο, μπορείτε μόνο να επιλέξετε αρχεία.", "Red", False)
                    ElseIf Language = "English" Then
                        AppendToConsole("You can't select a folder, you can only select files.", "Red", False)
                    Else
                        ' In a custom language the message is looked up by key, and it comes back
                        ' as an empty string if the key cannot be read.
                        AppendToConsole(GetCustomLanguageValue("NoFolder1"), "Red", False)
                    End If

                    'No folder is accepted as dropped file, so exit from the sub
                    Exit Sub

                End If
            Next


            'Accept all dropped files only if none of them is a folder
            For i = 0 To dataArray.Length - 1

                'Get filename, size in bytes and path for dropped file
                File = My.Computer.FileSystem.GetFileInfo(dataArray(i).ToString).Name
                ' If reading the length throws, for example because the file is no longer
                ' reachable, the size column is recorded as "0". The numeric length is stored as
                ' text because Size is a String.
                Try
                    Size = My.Computer.FileSystem.GetFileInfo(dataArray(i).ToString).Length
                Catch ex As Exception
                    Size = "0"
                End Try
                ' The directory always gets a trailing backslash. For a file at a drive root,
                ' GetDirectoryName already returns "C:\", giving "C:\\". The check below looks at
                ' the last two characters and cuts one, leaving "C:\".
                Path = IO.Path.GetDirectoryName(dataArray(i).ToString) + "\"
                If Mid(Path, Len(Path) - 1) = "\\" Then
                    Path = Mid(Path, 1, Len(Path) - 1)
                End If


                'Check if the ROM file is already in the ROMs list
                If Not CheckIfROMFileIsInROMsList(File, Size, Path) Then


                    'Find the first empty line in ROMs list datagrid
                    line = FindFirstEmptyLineInROMsList()


                    'If no empty line is found
                    If line = -1 Then

                        'Add a new line at the end of the ROMs list
                        DataGridViewROMsList.Rows.Add()

                    End If

                    'Find line for the drop and add the values in the ROMs list datagrid
                    line = FindFirstEmptyLineInROMsList()
                    ' The row index is fetched again after a possible Rows.Add so that it points
                    ' at the newly added empty row. Columns 0, 1 and 2 hold filename, size and
                    ' directory.
                    DataGridViewROMsList.Rows(line).Cells(0).Value = File
                    DataGridViewROMsList.Rows(line).Cells(1).Value = Size
                    DataGridViewROMsList.Rows(line).Cells(2).Value = Path
                    ButtonClearROMsList.Enabled = True

                End If
            Next

            'Place empty lines in the ROMs list datagrid if they are needed
            If DataGridViewROMsList.RowCount < 4 Then
                ' The grid is padded to at least four rows. The action, delete-row and switch-rows
                ' button refreshes in the Else branch run only when no padding was needed.
                Do While DataGridViewROMsList.RowCount < 4
                    DataGridViewROMsList.Rows.Add()
                Loop
            Else
                EnableDisableActionButtons()
                EnableDisableButtonROMsListDeleteRow()
                EnableDisableButtonROMsListSwitchRows()
            End If

            'Enable or disable ROMs list control buttons and ROMs list explorer cmd buttons
            EnableDisableUpDownButtons()
            ' The up/down and explorer command buttons are refreshed in both branches, after the
            ' row count is final.
            EnableDisableROMsListExplorerCMDButtons()

            'Check if the flag must be raised
            If Not ROMsListNewActionFlag Then
                ' ROMsListNewAction is called only while ROMsListNewActionFlag is still False.
                ROMsListNewAction()
            End If


            'Set ROMs datagrid height
            DataGridViewROMsList.Height = DataGridViewROMsListHeight()

            ' The height and button refreshes run after all rows are in place, so they see the
            ' final grid.
            DisabledButtonsTextGroupBoxROMFiles()
            DisabledButtonsInForm()

        End If
    End Sub


    ''' <summary>
    ''' Shows a drop cursor only for file drops; any other data gets DragDropEffects.None, so
    ''' DragDrop is not raised for it.
    ''' </summary>
    Private Sub LabelUnifiedROMFilename_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LabelUnifiedROMFilename.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    ''' <summary>
    ''' All three unified ROM labels route to UnifiedROMDragDrop, so dropping on any of them has the
    ''' same effect. Only the first dropped item is used; the rest are ignored.
    ''' </summary>
    Private Sub LabelUnifiedROMFilename_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LabelUnifiedROMFilename.DragDrop
        Dim dataArray() As Object
        Dim Path As String
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            'Get path of dropped file.
            dataArray = CType(e.Data.GetData(DataFormats.FileDrop), Object())
            ' The Object element is converted implicitly to the String path.
            Path = dataArray(0)

            'If this is a file move on
            UnifiedROMDragDrop(Path)

        End If
    End Sub

    ''' <summary>
    ''' Same file-only filter as the filename label.
    ''' </summary>
    Private Sub LabelUnifiedROMSizeBytes_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LabelUnifiedROMSizeBytes.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    Private Sub LabelUnifiedROMSizeBytes_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LabelUnifiedROMSizeBytes.DragDrop
        Dim dataArray() As Object
        Dim Path As String
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            'Get path of dropped file.
            dataArray = CType(e.Data.GetData(DataFormats.FileDrop), Object())
            Path = dataArray(0)

            'If this is a file move on
            UnifiedROMDragDrop(Path)

        End If
    End Sub

    ''' <summary>
    ''' Same file-only filter as the other unified ROM labels.
    ''' </summary>
    Private Sub LabelUnifiedROMPath_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LabelUnifiedROMPath.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    Private Sub LabelUnifiedROMPath_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LabelUnifiedROMPath.DragDrop
        Dim dataArray() As Object
        Dim Path As String
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            'Get path of dropped file.
            dataArray = CType(e.Data.GetData(DataFormats.FileDrop), Object())
            Path = dataArray(0)

            'If this is a file move on
            UnifiedROMDragDrop(Path)

        End If
    End Sub

    ''' <summary>
    ''' Rejects a folder with a message. Otherwise it fills the three unified ROM labels from the
    ''' file, then re-evaluates the action buttons, sets the unified ROM flags and refreshes the
    ''' visible buttons, in that order.
    ''' </summary>
    Private Sub UnifiedROMDragDrop(Path As String)

        'Check if the dropped object is a folder
        If IO.Directory.Exists(Path) Then
            If Language = "Greek" Then
                AppendToConsole("Δεν μπορείτε να επιλέξετε φάκελο, μπορείτε μόνο να επιλέξετε κάποιο αρχείο.", "Red", False)
            ElseIf Language = "English" Then
                AppendToConsole("You can't select a folder, you can only select a file.", "Red", False)
            Else
                ' NoFolder2 is the single-file wording, unlike NoFolder1 used for the ROM list.
                AppendToConsole(GetCustomLanguageValue("NoFolder2"), "Red", False)
            End If
            Exit Sub
        End If

        'Get values of dropped file and fill appropriate fields
        LabelUnifiedROMFilename.Text = My.Computer.FileSystem.GetFileInfo(Path).Name
        Try
            ' The length is converted implicitly to text. Any failure to read it shows "0".
            LabelUnifiedROMSizeBytes.Text = My.Computer.FileSystem.GetFileInfo(Path).Length
        Catch ex As Exception
            LabelUnifiedROMSizeBytes.Text = "0"
        End Try
        LabelUnifiedROMPath.Text = IO.Path.GetDirectoryName(Path) + "\"
        ' This is the same root trimming as in the ROM list. "D:\" plus "\" becomes "D:\\", and
        ' that is cut back to "D:\".
        If Mid(LabelUnifiedROMPath.Text, Len(LabelUnifiedROMPath.Text) - 1) = "\\" Then LabelUnifiedROMPath.Text = Mid(LabelUnifiedROMPath.Text, 1, Len(LabelUnifiedROMPath.Text) - 1)


        'Check if the action is feasible
        EnableDisableActionButtons()


        'Set flags accordingly
        UnifiedROMNewAction()

        'Disable visible buttons based on visibility or enabled property of invisible ones in Group Box: "ΕΝΙΑΙΟ ROM"
        DisabledButtonsTextGroupBoxUnifiedROM()
        DisabledButtonsInForm()

    End Sub


    ''' <summary>
    ''' File-only drop filter for the ZIP filename label.
    ''' </summary>
    Private Sub LabelZIPFileFilename_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LabelZIPFileFilename.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    ''' <summary>
    ''' All three ZIP labels route to ZIPFileDragDrop. Only the first dropped item is used.
    ''' </summary>
    Private Sub LabelZIPFileFilename_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LabelZIPFileFilename.DragDrop
        Dim dataArray() As Object
        Dim Path As String
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            'Get path of dropped file.
            dataArray = CType(e.Data.GetData(DataFormats.FileDrop), Object())
            Path = dataArray(0)

            'If this is a file move on
            ZIPFileDragDrop(Path)

        End If
    End Sub

    ''' <summary>
    ''' Same file-only filter as the ZIP filename label.
    ''' </summary>
    Private Sub LabelZIPFileSizeBytes_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LabelZIPFileSizeBytes.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    Private Sub LabelZIPFileSizeBytes_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LabelZIPFileSizeBytes.DragDrop
        Dim dataArray() As Object
        Dim Path As String
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            'Get path of dropped file.
            dataArray = CType(e.Data.GetData(DataFormats.FileDrop), Object())
            Path = dataArray(0)

            'If this is a file move on
            ZIPFileDragDrop(Path)

        End If
    End Sub

    ''' <summary>
    ''' Same file-only filter as the other ZIP labels.
    ''' </summary>
    Private Sub LabelZIPFilePath_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LabelZIPFilePath.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    Private Sub LabelZIPFilePath_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LabelZIPFilePath.DragDrop
        Dim dataArray() As Object
        Dim Path As String
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            'Get path of dropped file.
            dataArray = CType(e.Data.GetData(DataFormats.FileDrop), Object())
            Path = dataArray(0)

            'If this is a file move on
            ZIPFileDragDrop(Path)

        End If
    End Sub

    ''' <summary>
    ''' Works like UnifiedROMDragDrop, but it first forces a .zip extension onto the path before
    ''' filling the ZIP labels and updating the ZIP flags and buttons.
    ''' </summary>
    Private Sub ZIPFileDragDrop(Path As String)

        'Check if the dropped object is a folder
        If IO.Directory.Exists(Path) Then
            If Language = "Greek" Then
                AppendToConsole("Δεν μπορείτε να επιλέξετε φάκελο, μπορείτε μόνο να επιλέξετε κάποιο αρχείο.", "Red", False)
            ElseIf Language = "English" Then
                AppendToConsole("You can't select a folder, you can only select a file.", "Red", False)
            Else
                AppendToConsole(GetCustomLanguageValue("NoFolder2"), "Red", False)
            End If
            Exit Sub
        End If


        'Make sure that the extension of the zip file is *.zip
        If LCase(My.Computer.FileSystem.GetFileInfo(Path).Extension) <> ".zip" Then
            Path = Path + ".zip"
        End If


        'Get values of dropped file and fill appropriate fields
        LabelZIPFileFilename.Text = My.Computer.FileSystem.GetFileInfo(Path).Name
        Try
            LabelZIPFileSizeBytes.Text = My.Computer.FileSystem.GetFileInfo(Path).Length
        Catch ex As Exception
            LabelZIPFileSizeBytes.Text = "0"
        End Try
        LabelZIPFilePath.Text = IO.Path.GetDirectoryName(Path) + "\"
        If Mid(LabelZIPFilePath.Text, Len(LabelZIPFilePath.Text) - 1) = "\\" Then LabelZIPFilePath.Text = Mid(LabelZIPFilePath.Text, 1, Len(LabelZIPFilePath.Text) - 1)


        'Check if the action is feasible
        EnableDisableActionButtons()


        'Set flags accordingly
        ZIPFileNewAction()

        'Disable visible buttons based on visibility or enabled property of invisible ones in Group Box: "ΑΡΧΕΙΟ ZIP"
        DisabledButtonsTextGroupBoxZIPFile()
        DisabledButtonsInForm()

    End Sub


    ''' <summary>
    ''' File-only drop filter for the external command box.
    ''' </summary>
    Private Sub TextBoxExternalCommand_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBoxExternalCommand.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    ''' <summary>
    ''' Puts the full path of the first dropped item into the text box. No folder check is made
    ''' here, unlike the ROM and ZIP drops.
    ''' </summary>
    Private Sub TextBoxExternalCommand_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBoxExternalCommand.DragDrop
        Dim dataArray() As Object
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            'Get path of dropped file.
            dataArray = CType(e.Data.GetData(DataFormats.FileDrop), Object())
            TextBoxExternalCommand.Text = dataArray(0)

            'Enable or disable the use of externally called programm button
            DisabledButtonsTextGroupBoxExternalCommand()
            DisabledButtonsInForm()

        End If
    End Sub


    ''' <summary>
    ''' Sizes the language group box from the add button's position. With Left 100 and Width 30 the
    ''' box is 138 wide while the add button shows. When it is hidden, the box is 168, leaving one
    ''' more button width for the remove button.
    ''' </summary>
    Private Sub ButtonAddCustomLanguage_VisibleChanged(sender As Object, e As EventArgs) Handles ButtonAddCustomLanguage.VisibleChanged
        If ButtonAddCustomLanguage.Visible Then
            GroupBoxLanguage.Width = ButtonAddCustomLanguage.Left + ButtonAddCustomLanguage.Width + 8
        Else
            GroupBoxLanguage.Width = ButtonAddCustomLanguage.Left + 2 * ButtonAddCustomLanguage.Width + 8
        End If
    End Sub
    ''' <summary>
    ''' Keeps the add and remove controls mutually exclusive: a visible custom language radio button
    ''' shows the remove controls, and a hidden one shows the add controls. Changing
    ''' ButtonAddCustomLanguage.Visible raises its VisibleChanged handler above, which resizes the
    ''' group box. The state is mirrored onto FormAbout's radio button.
    ''' </summary>
    Private Sub RadioButtonCustomLanguage_VisibleChanged(sender As Object, e As EventArgs) Handles RadioButtonCustomLanguage.VisibleChanged
        If RadioButtonCustomLanguage.Visible Then
            ButtonAddCustomLanguage.Visible = False
            ButtonRemoveCustomLanguage.Visible = True
            MenuCustomLanguage.Visible = True
            MenuAddCustomLanguage.Visible = False
            MenuRemoveCustomLanguage.Visible = True
        Else
            ButtonAddCustomLanguage.Visible = True
            ButtonRemoveCustomLanguage.Visible = False
            MenuCustomLanguage.Visible = False
            MenuAddCustomLanguage.Visible = True
            MenuRemoveCustomLanguage.Visible = False
        End If
        FormAbout.RadioButtonCustomLanguage.Visible = RadioButtonCustomLanguage.Visible
    End Sub


    ''' <summary>
    ''' The menu items reuse the button handlers and pass Nothing, since those handlers read neither
    ''' sender nor e.
    ''' </summary>
    Private Sub MenuAddCustomLanguage_Click(sender As Object, e As EventArgs) Handles MenuAddCustomLanguage.Click
        ButtonAddCustomLanguage_Click(Nothing, Nothing)
    End Sub
    Private Sub MenuRemoveCustomLanguage_Click(sender As Object, e As EventArgs) Handles MenuRemoveCustomLanguage.Click
        ButtonRemoveCustomLanguage_Click(Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Asks for confirmation through MyMsgBox and then reads the answer from MsgBoxReply. On Yes it
    ''' hides the custom language radio button, which swaps the add and remove controls through its
    ''' VisibleChanged handler. It then re-applies the current language and reports the removal.
    ''' </summary>
    Private Sub ButtonRemoveCustomLanguage_Click(sender As Object, e As EventArgs) Handles ButtonRemoveCustomLanguage.Click
        Dim MyText As String
        Dim MyTitle As String
        Dim MyMsgBoxStyle As String

        'Show message box and get user reply
        If Language = "Greek" Then
            MyText = "Θέλετε σίγουρα να αφαιρέσετε τη γλώσσα " + CustomLanguageGreek + ";"
            MyTitle = "Question"
            MyMsgBoxStyle = "YesNo"
            MyMsgBox(MyText, MyTitle, MyMsgBoxStyle, "")
        ElseIf Language = "English" Then
            ' The question is stored in MyTitle and "Question" in MyText, but they are passed in
            ' swapped order. The call therefore receives text first and title second, like the
            ' other branches.
            MyTitle = "Are you sure you want to remove " + CustomLanguageEnglish + "?"
            MyText = "Question"
            MyMsgBoxStyle = "YesNo"
            MyMsgBox(MyTitle, MyText, MyMsgBoxStyle, "")
        Else
            MyText = Replace(GetCustomLanguageValue("RemoveCustomLanguage"), "<0000>", CustomLanguage)
            MyTitle = "Question"
            MyMsgBoxStyle = "YesNo"
            MyMsgBox(MyText, MyTitle, MyMsgBoxStyle, "")
        End If

        'Proceed based on user reply
        If MsgBoxReply = vbYes Then

            'Hide radio button for the removed custom language
            RadioButtonCustomLanguage.Visible = False

            ' The current language routine runs after the radio button is hidden.
            If Language = "Greek" Then
                LanguageIsGreek()
                AppendToConsole("Αφαιρέθηκε η γλώσσα " + CustomLanguageGreek + ".", "White", False)
            ElseIf Language = "English" Then
                LanguageIsEnglish()
                AppendToConsole(CustomLanguageEnglish + " language was removed.", "White", False)
            Else
                LanguageIsCustomLanguage()
                AppendToConsole(Replace(GetCustomLanguageValue("RemoveCustomLanguage2"), "<0000>", CustomLanguage), "White", False)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Lets the user pick one file of any extension, starting in the languages subfolder next to
    ''' the executable. Cancelling does nothing.
    ''' </summary>
    Private Sub ButtonAddCustomLanguage_Click(sender As Object, e As EventArgs) Handles ButtonAddCustomLanguage.Click
        If Language = "Greek" Then
            OpenFileDialog1.Title = "Άνοιγμα αρχείου γλώσσας"
            OpenFileDialog1.Filter = "Όλα τα αρχεία (*.*)|*.*"
        ElseIf Language = "English" Then
            OpenFileDialog1.Title = "Open language file"
            OpenFileDialog1.Filter = "All files (*.*)|*.*"
        Else
            OpenFileDialog1.Title = GetCustomLanguageValue("OpenLanguageFile")
            OpenFileDialog1.Filter = GetCustomLanguageValue("AllFiles") + " (*.*)|*.*"
        End If
        OpenFileDialog1.InitialDirectory = IO.Path.GetDirectoryName(Application.ExecutablePath) + "\" + LanguagesSubdirectory
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Multiselect = False
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            LoadCustomLanguage(OpenFileDialog1.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Reads the string value named Field from the registry key
    ''' RegistryPathLanguages\CustomLanguage, defaulting to "". It replaces "&lt;0000&gt;" with the
    ''' language name and "&lt;4444&gt;" with a line break. For example, a stored "Added
    ''' &lt;0000&gt;.&lt;4444&gt;" with CustomLanguage "Italiano" becomes "Added Italiano." followed
    ''' by CRLF. Any exception yields "".
    ''' </summary>
    Public Function GetCustomLanguageValue(ByVal Field As String) As String
        Try
            GetCustomLanguageValue = Replace(Replace(Registry.GetValue(RegistryPathLanguages & "\" & CustomLanguage, Field, ""), "<0000>", CustomLanguage), "<4444>", vbCrLf)
        Catch ex As Exception
            GetCustomLanguageValue = ""
        End Try
    End Function


    ''' <summary>
    ''' Reads the file into an array whose slot 0 holds the "Language: " header line and whose other
    ''' slots hold every other non-empty trimmed line. After validation it stores each line as a
    ''' registry value, loads the optional icon and shows the custom language radio button.
    ''' </summary>
    Private Sub LoadCustomLanguage(Path As String)
        Dim i As Integer
        Dim t As Integer
        Dim line As String
        ' Slot 0 is reserved for the header line, so other lines always start at index 1.
        Dim customlanguagelines(0) As String
        Dim goon As Boolean
        Dim sr As System.IO.StreamReader

        'Check if the file exists
        If IO.File.Exists(Path) Then

            't = emergency exit from the loop
            t = 0
            'goon = goon emergency exit from the loop
            goon = True
            sr = New System.IO.StreamReader(Path)
            ' t caps the loop at 1000 reads, and a read exception clears goon. At end of file
            ' ReadLine yields Nothing, and Trim turns that into "", so blank reads continue until
            ' the cap is reached. Lines beyond the 1000th read are not loaded.
            Do While goon And t < 1000
                t += 1
                Try
                    line = Trim(sr.ReadLine)
                    If line <> "" Then
                        ' A header line overwrites slot 0, so the last header wins. Any other line
                        ' grows the array by one, because ReDim to the old Length adds one slot,
                        ' and is written at the new last index.
                        If Mid(line, 1, 10) = "Language: " Then
                            customlanguagelines(0) = line
                        ElseIf Mid(line, 1, 10) <> "Language: " Then
                            ReDim Preserve customlanguagelines(customlanguagelines.Length)
                            customlanguagelines(customlanguagelines.Count - 1) = line
                        End If
                    End If
                Catch ex As Exception
                    goon = False
                End Try
            Loop
            sr.Close()

            'Not a valid custom language file
            If customlanguagelines.Length <> 384 Or Mid(customlanguagelines(0) + "1234567890", 1, 10) <> "Language: " Then
                If Language = "Greek" Then
                    AppendToConsole("Το αρχείο γλώσσας " + IO.Path.GetFileName(Path) + " δεν είναι έγκυρο.", "Red", False)
                ElseIf Language = "English" Then
                    AppendToConsole("The language file " + IO.Path.GetFileName(Path) + " is not valid.", "Red", False)
                Else
                    AppendToConsole(Replace(GetCustomLanguageValue("LoadCustomLanguage1"), "<6666>", IO.Path.GetFileName(Path)), "Red", False)
                End If
                Exit Sub
            End If

            'Save custom language to the registry, overwriting possibly existing fields
            CustomLanguage = Trim(Mid(customlanguagelines(0), 10))
            For i = 1 To customlanguagelines.Length - 1
                Try
                    Dim pieces As String()
                    ' The text before the first ": " is the value name. The remaining pieces are
                    ' re-joined with ": ", so values may contain ": " themselves. For "Msg: a: b",
                    ' the value becomes "a: b: ", and the trailing ": " is cut off to give "a: b".
                    pieces = Split(customlanguagelines(i), ": ")
                    Dim value As String
                    value = ""
                    ' t is reused here as the piece index; the read loop above no longer needs it.
                    For t = 1 To pieces.Length - 1
                        value = value + pieces(t) + ": "
                    Next
                    ' A line with no ": " leaves value empty, so Mid gets a length of -2 and
                    ' throws. The Catch then skips that line.
                    value = Trim(Mid(value + "  ", 1, Len(value) - 2))
                    ' SetValue creates the key if needed and overwrites values with the same name.
                    ' Values already under the key that the file does not mention are left in
                    ' place.
                    Registry.SetValue(RegistryPathLanguages & "\" & CustomLanguage, pieces(0), value)
                Catch ex As Exception

                End Try
            Next

            'Optional variables for custom language names in English and Greek are read from the registry
            FixLanguageNames()

            'Try to add custom image for custom language radio button and menu icon
            RadioButtonCustomLanguage.Image = Nothing
            ' Both images are cleared first, so a failed load leaves no icon rather than the
            ' previous one. The "Icon" value names a file in the images subfolder, and any failure
            ' is ignored.
            MenuCustomLanguage.Image = Nothing
            Try
                RadioButtonCustomLanguage.Image = Image.FromFile((IO.Path.GetDirectoryName(Application.ExecutablePath)) + "\" + LanguagesSubdirectory + "\" + ImagesSubdirectory + "\" + GetCustomLanguageValue("Icon"))
                ' The menu gets a square version of the same image.
                MenuCustomLanguage.Image = MakeImageSquareWithTransparency(RadioButtonCustomLanguage.Image)
            Catch ex As Exception

            End Try

            'Make language radio button visible
            RadioButtonCustomLanguage.Visible = True

            'Message to console to inform user
            If Language = "Greek" Then
                ' The current language is re-applied after the new language is in the registry and
                ' the radio button is shown.
                LanguageIsGreek()
                AppendToConsole("Προστέθηκε η γλώσσα " + CustomLanguageGreek + ".", "White", False)
            ElseIf Language = "English" Then
                LanguageIsEnglish()
                AppendToConsole(CustomLanguageEnglish + " language was added.", "White", False)
            Else
                LanguageIsCustomLanguage()
                AppendToConsole(Replace(GetCustomLanguageValue("LoadCustomLanguage2"), "<0000>", CustomLanguage), "White", False)
            End If

        Else

            If Language = "Greek" Then
                AppendToConsole("Το αρχείο γλώσσας " + IO.Path.GetFileName(Path) + " δεν υπάρχει.", "Red", False)
            ElseIf Language = "English" Then
                AppendToConsole("The language file " + IO.Path.GetFileName(Path) + " does not exist.", "Red", False)
            Else
                AppendToConsole(Replace(GetCustomLanguageValue("LoadCustomLanguage3"), "<6666>", IO.Path.GetFileName(Path)), "Red", False)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns the same image if it is already square. Otherwise it centres the image on a
    ''' transparent square canvas whose side is the larger dimension. A 40×20 image becomes 40×40,
    ''' drawn at (0, 10). A 41×20 image is drawn at y = Floor(21 / 2) = 10.
    ''' </summary>
    Private Function MakeImageSquareWithTransparency(ByVal InitialImage As Image) As Image
        Dim height As Integer
        Dim width As Integer
        width = InitialImage.Width
        height = InitialImage.Height
        If width = height Then
            Return InitialImage
        Else
            Dim ExtendedImage As Bitmap
            Dim maxdimension As Integer
            maxdimension = Math.Max(width, height)
            ExtendedImage = New Bitmap(maxdimension, maxdimension)
            Dim graphic As Graphics = Graphics.FromImage(ExtendedImage)
            ' Makes the padding transparent explicitly before the original image is drawn over the
            ' centre.
            graphic.FillRectangle(Brushes.Transparent, 0, 0, maxdimension, maxdimension)
            Dim rectangle As New Rectangle(Math.Floor(((maxdimension - width) / 2)), Math.Floor(((maxdimension - height) / 2)), width, height)
            graphic.DrawImage(InitialImage, rectangle)
            graphic.Dispose()
            Return ExtendedImage
        End If
    End Function


End Class
