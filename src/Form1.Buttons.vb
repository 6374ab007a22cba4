' Event handlers for the form's buttons and menu items sit here. The Actions handlers check the
' ROM list and the ZIP target before packing, launch a folder, program, batch file or command line
' typed by the user, and start multi-step chains. Every message goes through AppendToConsole in
' Greek, English or a custom-language template, chosen by Language. The handlers share
' NextActionFlag and NextActionChain: a chain sets them before its first step, and a failed step
' clears the flag. Menu items call the matching button handlers with Nothing arguments, which
' works because no handler reads sender or e.
Imports System.IO

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

#Region "Actions"
	''' <summary>
	''' Checks every ROM row before AddROMInZIPFile runs. It stops at the first missing file, then
	''' at the first file whose size changed, then at a read-only ZIP target. On each stop it clears
	''' NextActionFlag so a running chain goes no further. The overwrite prompt is shown only when
	''' the ZIP already exists and MenuAskBeforeOverwritingZIPFile is checked.
	''' </summary>
	Private Sub ButtonAddROMInZIPFile_Click(sender As Object, e As EventArgs) Handles ButtonAddROMInZIPFile.Click
		Dim k As Integer

		'Έλεγχος αν λείπει κάποιο αρχείο ROM.
		For k = 0 To CountFilesInDataGridViewROMsList() - 1
			' Cell 2 is joined straight onto the name in cell 0, so the folder must end in a
			' separator. For example, "C:\roms\" & "a.bin" gives "C:\roms\a.bin", but "C:\roms"
			' would give "C:\romsa.bin". Only the first missing file is reported, because the
			' method exits on it.
			If Not System.IO.File.Exists(DataGridViewROMsList.Rows(k).Cells(2).Value & DataGridViewROMsList.Rows(k).Cells(0).Value) Then
				If Language = "Greek" Then
					' k counts from zero, so NumberInFull gets k + 1 and row 0 is reported as the
					' first file.
					AppendToConsole("Η διαδικασία δημιουργίας του αρχείου ZIP δεν μπορεί να ξεκινήσει καθώς το " & NumberInFull(k + 1) & " αρχείο ROM (" & DataGridViewROMsList.Rows(k).Cells(0).Value & ") δεν υπάρχει.", "Red", False)
				ElseIf Language = "English" Then
					AppendToConsole("The ZIP file can't be created as the " & NumberInFull(k + 1) & " ROM file (" & DataGridViewROMsList.Rows(k).Cells(0).Value & ") doesn't exist.", "Red", False)
				Else
					' In custom-language templates, <7777> stands for the row position and <6666>
					' for the file name.
					AppendToConsole(Replace(Replace(GetCustomLanguageValue("ButtonAddROMInZIPFileClick1"), "<7777>", NumberInFull(k + 1)), "<6666>", DataGridViewROMsList.Rows(k).Cells(0).Value), "Red", False)
				End If
				' Clearing the flag tells a chain started by Button23_Click or Button123_Click not
				' to carry on past this failed step.
				NextActionFlag = False
				Exit Sub
			End If
		Next

		'Έλεγχος αν αλλαξε μέγεθος κάποιο αρχείο ROM.
		For k = 0 To CountFilesInDataGridViewROMsList() - 1
			' Cell 1 holds the size the row was listed with. If the file's current Length differs,
			' the listing is stale and packing must not start.
			If My.Computer.FileSystem.GetFileInfo(DataGridViewROMsList.Rows(k).Cells(2).Value & DataGridViewROMsList.Rows(k).Cells(0).Value).Length <> DataGridViewROMsList.Rows(k).Cells(1).Value Then
				If Language = "Greek" Then
					AppendToConsole("Η διαδικασία δημιουργίας του αρχείου ZIP δεν μπορεί να ξεκινήσει καθώς το " & NumberInFull(k + 1) & " αρχείο ROM (" & DataGridViewROMsList.Rows(k).Cells(0).Value & ") έχει αλλάξει μέγεθος.", "Red", False)
				ElseIf Language = "English" Then
					AppendToConsole("The ZIP file can't be created as the size of the " & NumberInFull(k + 1) & " ROM file (" & DataGridViewROMsList.Rows(k).Cells(0).Value & ") has changed.", "Red", False)
				Else
					AppendToConsole(Replace(Replace(GetCustomLanguageValue("ButtonAddROMInZIPFileClick2"), "<7777>", NumberInFull(k + 1)), "<6666>", DataGridViewROMsList.Rows(k).Cells(0).Value), "Red", False)
				End If
				' The stored sizes are refreshed before returning, so the grid shows current sizes
				' and a second click can pass this check if nothing else changed.
				RefreshFileSizes()
				NextActionFlag = False
				Exit Sub
			End If
		Next

		' Existence is tested first, so GetFileInfo is only asked about a file that is there. A
		' missing ZIP falls through to the last Else and is created without a prompt.
		If System.IO.File.Exists(LabelZIPFilePath.Text & LabelZIPFileFilename.Text) AndAlso My.Computer.FileSystem.GetFileInfo(LabelZIPFilePath.Text & LabelZIPFileFilename.Text).IsReadOnly Then
			'Αν είναι read-only.
			If Language = "Greek" Then
				AppendToConsole("Η διαδικασία δημιουργίας του αρχείου ZIP δεν μπορεί να ξεκινήσει καθώς το αρχείο ZIP (" & LabelZIPFileFilename.Text & ") είναι μόνο για ανάγνωση.", "Red", False)
			ElseIf Language = "English" Then
				AppendToConsole("The ZIP file can't be created as the ZIP file (" & LabelZIPFileFilename.Text & ") is read-only.", "Red", False)
			Else
				AppendToConsole(Replace(GetCustomLanguageValue("ButtonAddROMInZIPFileClick3"), "<6666>", LabelZIPFileFilename.Text), "Red", False)
			End If
			NextActionFlag = False
			Exit Sub
		ElseIf System.IO.File.Exists(LabelZIPFilePath.Text & LabelZIPFileFilename.Text) Then
			'Αν το ενοποιημένο αρχείο υπάρχει.
			If My.Computer.FileSystem.GetFileInfo(LabelZIPFilePath.Text & LabelZIPFileFilename.Text).IsReadOnly Then
				'Αν είναι read-only.
				If Language = "Greek" Then
					AppendToConsole("Η διαδικασία ενοποίησης των αρχείων δεν μπορεί να ξεκινήσει καθώς το ενοποιημένο αρχείο (" & LabelZIPFileFilename.Text & ") είναι μόνο για ανάγνωση.", "Red", False)
				ElseIf Language = "English" Then
					AppendToConsole("The files can't be joined as the unified file (" & LabelZIPFileFilename.Text & ") is read-only.", "Red", False)
				Else
					AppendToConsole(Replace(GetCustomLanguageValue("ButtonAddROMInZIPFileClick4"), "<6666>", LabelZIPFileFilename.Text), "Red", False)
				End If
				NextActionFlag = False
				Exit Sub
			ElseIf MenuAskBeforeOverwritingZIPFile.Checked Then
				'Αν ζητήσει επιβεβαίωση πριν από την αντικατάσταση του αρχείου ZIP.
				If Language = "Greek" Then
					MyMsgBox("Το ενοποιημένο αρχείο (" & LabelZIPFileFilename.Text & ") υπάρχει ήδη. Θέλετε να το αντικαταστήσετε;", "Question", "YesNo", "")
				ElseIf Language = "English" Then
					MyMsgBox("The unified file (" & LabelZIPFileFilename.Text & ") already exists. Do you want to replace it?", "Question", "YesNo", "")
				Else
					MyMsgBox(Replace(GetCustomLanguageValue("ButtonAddROMInZIPFileClick5"), "<6666>", LabelZIPFileFilename.Text), "Question", "YesNo", "")
				End If
				' The user's answer is read from MsgBoxReply after MyMsgBox returns. Only Yes
				' proceeds. Any other reply clears NextActionFlag and logs that the process was
				' aborted.
				If MsgBoxReply = DialogResult.Yes Then
					AddROMInZIPFile()
				Else
					NextActionFlag = False
					If Language = "Greek" Then
						AppendToConsole("Επιλέξατε να μην συνεχίσετε την διαδικασία ενοποίησης των αρχείων επειδή το ενοποιημένο αρχείο (" & LabelZIPFileFilename.Text & ") υπάρχει ήδη.", "Red", False)
					ElseIf Language = "English" Then
						AppendToConsole("You have aborted the process because the unified file (" & LabelZIPFileFilename.Text & ") already exists.", "Red", False)
					Else
						AppendToConsole(Replace(GetCustomLanguageValue("ButtonAddROMInZIPFileClick6"), "<6666>", LabelZIPFileFilename.Text), "Red", False)
					End If
				End If
			Else
				' The ZIP exists but overwrite confirmation is off, so it is replaced without
				' asking. NextActionFlag is left unchanged on the paths that reach
				' AddROMInZIPFile.
				AddROMInZIPFile()
			End If
		Else
			AddROMInZIPFile()
		End If
	End Sub

	''' <summary>
	''' Treats the trimmed text in one of three ways, tested in order. An existing folder opens a
	''' console there. An existing file is run according to its extension. Anything else is passed
	''' to cmd /c as a command line.
	''' </summary>
	Private Sub ButtonRunExternalCommand_Click(sender As Object, e As EventArgs) Handles ButtonRunExternalCommand.Click
		' The process-wide current directory is saved here, because the folder and command-line
		' branches change it to launch in another folder and then set it back.
		Dim PreviousFolder As String = Directory.GetCurrentDirectory()
		Dim ExtensionStr As String
		Dim Command As String = Trim(TextBoxExternalCommand.Text)

		If Directory.Exists(Command) Then
			' Adds a trailing backslash when it is missing. For example, "C:\Games" becomes
			' "C:\Games\", so the folder shown in the console message ends with a separator.
			If Mid(Command, Len(Command), 1) <> "\" Then
				Command = Command & "\"
			End If
			Directory.SetCurrentDirectory(Command)
			' No working directory is given here, so cmd starts in the current directory set on
			' the line above. That directory is restored right after the launch.
			System.Diagnostics.Process.Start("cmd")
			Directory.SetCurrentDirectory(PreviousFolder)

			If Language = "Greek" Then
				AppendToConsole("Άνοιγμα φακέλου " & Command & " με το CMD.", "White", False)
			ElseIf Language = "English" Then
				AppendToConsole("Open CMD at folder " & Command & ".", "White", False)
			Else
				AppendToConsole(Replace(GetCustomLanguageValue("ButtonRunExternalCommandClick1"), "<5555>", Command), "White", False)
			End If
		ElseIf System.IO.File.Exists(Command) Then
			' The extension is lowercased so that ".BAT" and ".Exe" match the tests below.
			ExtensionStr = LCase(System.IO.Path.GetExtension(Command))

			If ExtensionStr = ".bat" Then
				Try
					' The batch file runs hidden. Its working directory is its own folder from
					' ExtractPath, and only the file name is passed as FileName.
					Process.Start(New ProcessStartInfo() With {
						.WorkingDirectory = ExtractPath(Command),
						.FileName = System.IO.Path.GetFileName(Command),
						.WindowStyle = ProcessWindowStyle.Hidden
					})
					If Language = "Greek" Then
						AppendToConsole("Εκτέλεση της εντολής " & Command & ".", "White", False)
					ElseIf Language = "English" Then
						AppendToConsole("Executing command " & Command & ".", "White", False)
					Else
						AppendToConsole(Replace(GetCustomLanguageValue("ButtonRunExternalCommandClick2"), "<5555>", Command), "White", False)
					End If
				Catch ex As Exception
					' A failed launch is reported as a missing path when the batch file's folder
					' does not exist, and as a generic error otherwise.
					If Not Directory.Exists(ExtractPath(Command)) Then
						If Language = "Greek" Then
							AppendToConsole("Η διαδρομή " & ExtractPath(Command) & " δεν υπάρχει." & vbNewLine & "Η εντολή δεν μπορεί να τρέξει, πρέπει να την ελέγξετε.", "Red", False)
						ElseIf Language = "English" Then
							AppendToConsole("Path " & ExtractPath(Command) & " does not exist." & vbNewLine & "The command cannot be run, you have to check it.", "Red", False)
						Else
							AppendToConsole(Replace(GetCustomLanguageValue("ButtonRunExternalCommandClick3"), "<8888>", ExtractPath(Command)), "Red", False)
						End If
					Else
						If Language = "Greek" Then
							AppendToConsole("Η εντολή δεν μπορεί να τρέξει, πρέπει να την ελέγξετε.", "Red", False)
						ElseIf Language = "English" Then
							AppendToConsole("The command cannot be run, you have to check it.", "Red", False)
						Else
							AppendToConsole(GetCustomLanguageValue("ButtonRunExternalCommandClick4"), "Red", False)
						End If
					End If
				End Try
			ElseIf ExtensionStr = ".com" OrElse ExtensionStr = ".exe" Then
				' .com and .exe files are started from their full path. This call has no Try,
				' unlike the batch and command-line branches.
				System.Diagnostics.Process.Start(Command)
				If Language = "Greek" Then
					AppendToConsole("Εκτέλεση του προγράμματος " & Command & ".", "White", False)
				ElseIf Language = "English" Then
					AppendToConsole("Executing program " & Command & ".", "White", False)
				Else
					AppendToConsole(Replace(GetCustomLanguageValue("ButtonRunExternalCommandClick5"), "<9999>", Command), "White", False)
				End If
			Else
				' Any other extension is handed straight to Process.Start, and no console message
				' is written.
				System.Diagnostics.Process.Start(Command)
			End If
		Else
			Try
				' The command runs in the folder from ExtractPath when it exists. A plain command
				' name, or one whose arguments hold slashes, has no such folder and runs in the
				' current one.
				Dim CommandFolder As String = If(Directory.Exists(ExtractPath(Command)), ExtractPath(Command), PreviousFolder)
				Directory.SetCurrentDirectory(CommandFolder)
				' The whole text is wrapped in one pair of quotes after /c. For example, the
				' command dir C:\x becomes the arguments "/c dir C:\x". The window is hidden, so
				' output shows only if the command opens its own window.
				Process.Start(New ProcessStartInfo() With {
					.WorkingDirectory = CommandFolder,
					.FileName = "cmd",
					.Arguments = """/c " & Command & """",
					.WindowStyle = ProcessWindowStyle.Hidden
				})
				' This restore sits after Process.Start inside the Try, so it runs only when the
				' launch does not throw.
				Directory.SetCurrentDirectory(PreviousFolder)
				If Language = "Greek" Then
					AppendToConsole("Εκτέλεση της εντολής " & Command & ".", "White", False)
				ElseIf Language = "English" Then
					AppendToConsole("Executing command " & Command & ".", "White", False)
				Else
					AppendToConsole(Replace(GetCustomLanguageValue("ButtonRunExternalCommandClick2"), "<5555>", Command), "White", False)
				End If
			Catch ex As Exception
				' The path message needs a non-empty ExtractPath result that is not an existing
				' folder. A bare command name with no folder gets the generic message.
				If Not Directory.Exists(ExtractPath(Command)) And ExtractPath(Command) <> "" Then
					If Language = "Greek" Then
						AppendToConsole("Η διαδρομή " & ExtractPath(Command) & " δεν υπάρχει." & vbNewLine & "Η εντολή δεν μπορεί να τρέξει, πρέπει να την ελέγξετε.", "Red", False)
					ElseIf Language = "English" Then
						AppendToConsole("Path " & ExtractPath(Command) & " does not exist." & vbNewLine & "The command cannot be run, you have to check it.", "Red", False)
					Else
						AppendToConsole(Replace(GetCustomLanguageValue("ButtonRunExternalCommandClick3"), "<8888>", ExtractPath(Command)), "Red", False)
					End If
				Else
					If Language = "Greek" Then
						AppendToConsole("Η εντολή δεν μπορεί να τρέξει, πρέπει να την ελέγξετε.", "Red", False)
					ElseIf Language = "English" Then
						AppendToConsole("The command cannot be run, you have to check it.", "Red", False)
					Else
						AppendToConsole(GetCustomLanguageValue("ButtonRunExternalCommandClick4"), "Red", False)
					End If
				End If
			End Try
		End If
	End Sub

	''' <summary>
	''' Chain 12 runs two steps: separate the unified file, then pack the ROMs into a ZIP. The chain
	''' number's digits name the steps in order, as the console text below spells out.
	''' </summary>
	Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
		If Language = "Greek" Then
			AppendToConsole("Θα τρέξουν διαδοχικά δύο διαδικασίες. Αρχικά θα δίνει διαχωρισμός τού ενοποιημένου αρχείου και έπειτα τα αρχεία ROM θα τοποθετηθούν σε αρχείο ZIP.", "White", False)
		ElseIf Language = "English" Then
			AppendToConsole("Two processes will run consecutively. First the unified file will be separated and then the ROM files will be placed in a ZIP file.", "White", False)
		Else
			AppendToConsole(GetCustomLanguageValue("Button12Click"), "White", False)
		End If
		' The flag and chain number are set before the first step starts. A step that fails can
		' then clear the flag, as ButtonAddROMInZIPFile_Click does, to stop the steps after it.
		NextActionFlag = True
		NextActionChain = 12
		ButtonSeparateROMFiles_Click(Nothing, Nothing)
	End Sub

	''' <summary>
	''' Chain 23 skips separation. It starts at the ZIP step, and the external command comes next.
	''' </summary>
	Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
		If Language = "Greek" Then
			AppendToConsole("Θα τρέξουν διαδοχικά δύο διαδικασίες. Αρχικά τα αρχεία ROM θα τοποθετηθούν σε αρχείο ZIP και έπειτα θα εκτελεστεί η εξωτερική εντολή.", "White", False)
		ElseIf Language = "English" Then
			AppendToConsole("Two processes will run consecutively. First the ROM files will be placed in a ZIP file and then the external command will be executed.", "White", False)
		Else
			AppendToConsole(GetCustomLanguageValue("Button23Click"), "White", False)
		End If
		NextActionFlag = True
		NextActionChain = 23
		ButtonAddROMInZIPFile_Click(Nothing, Nothing)
	End Sub

	''' <summary>
	''' Chain 123 runs all three steps: separate the unified file, pack the ROMs into a ZIP, then
	''' run the external command.
	''' </summary>
	Private Sub Button123_Click(sender As Object, e As EventArgs) Handles Button123.Click
		If Language = "Greek" Then
			AppendToConsole("Θα τρέξουν διαδοχικά τρεις διαδικασίες. Αρχικά θα δίνει διαχωρισμός τού ενοποιημένου αρχείου, έπειτα τα αρχεία ROM θα τοποθετηθούν σε αρχείο ZIP και στο τέλος θα εκτελεστεί η εξωτερική εντολή.", "White", False)
		ElseIf Language = "English" Then
			AppendToConsole("Three processes will run consecutively. First the unified file will be separated, secondly the ROM files will be placed in a ZIP file and finally the external command will be executed.", "White", False)
		Else
			AppendToConsole(GetCustomLanguageValue("Button123Click"), "White", False)
		End If
		NextActionFlag = True
		NextActionChain = 123
		ButtonSeparateROMFiles_Click(Nothing, Nothing)
	End Sub

#End Region

#Region "Settings"
	''' <summary>
	''' The settings file is opened with whatever program the system links to it. Any launch error
	''' is dropped silently, and only a missing file is reported.
	''' </summary>
	Private Sub ButtonOpenSettings_Click(sender As Object, e As EventArgs) Handles ButtonOpenSettings.Click
		If System.IO.File.Exists(SettingsFileFullPath) Then
			Try
				System.Diagnostics.Process.Start(SettingsFileFullPath)
			Catch ex As Exception
			End Try
		Else
			If Language = "Greek" Then
				AppendToConsole("Το αρχείο ρυθμίσεων (" & SettingsFileFilename & ") δεν υπάρχει.", "Red", False)
			ElseIf Language = "English" Then
				AppendToConsole("The settings file (" & SettingsFileFilename & ") does not exist.", "Red", False)
			Else
				' The custom-language text reuses the LoadSettings2 key, so this message matches
				' the one used for a missing settings file on load.
				AppendToConsole(Replace(GetCustomLanguageValue("LoadSettings2"), "<6666>", SettingsFileFilename), "Red", False)
			End If
		End If
	End Sub

	Private Sub ButtonSaveSettings_Click(sender As Object, e As EventArgs) Handles ButtonSaveSettings.Click
		SaveSettings()
	End Sub

	Private Sub ButtonLoadSettings_Click(sender As Object, e As EventArgs) Handles ButtonLoadSettings.Click
		LoadSettings()
	End Sub

	Private Sub ButtonLoadDefaultSettings_Click(sender As Object, e As EventArgs) Handles ButtonLoadDefaultSettings.Click
		LoadDefaultSettings()
	End Sub
#End Region

#Region "Windows"
	Private Sub ButtonAbout_Click(sender As Object, e As EventArgs) Handles ButtonAbout.Click
		FormAbout.ShowDialog()
	End Sub

	''' <summary>
	''' Picks a PDF manual beside the executable. The UI language's manual is tried first, then the
	''' fallbacks: Greek tries English; English tries Greek; a custom language tries English, then
	''' Greek. Any error, including a failed launch, is dropped silently.
	''' </summary>
	Private Sub ButtonHelp_Click(sender As Object, e As EventArgs) Handles ButtonHelp.Click
		Try
			Dim ManualFilenameGR As String = "Tile mixer Greek manual.pdf"
			' Each name comes from the Greek one by swapping the word "Greek". For example,
			' CustomLanguage "Italian" gives "Tile mixer Italian manual.pdf".
			Dim ManualFilenameEN As String = Replace(ManualFilenameGR, "Greek", "English")
			Dim ManualFilenameLT As String = Replace(ManualFilenameGR, "Greek", CustomLanguage)
			Dim HelpFileSelected As String = ""

			Dim ManualFileGR As Boolean = System.IO.File.Exists(System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & ManualFilenameGR)
			Dim ManualFileEN As Boolean = System.IO.File.Exists(System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & ManualFilenameEN)
			Dim ManualFileLT As Boolean = System.IO.File.Exists(System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & ManualFilenameLT)
			' When the custom-language name equals the Greek or English one, that file is not
			' counted as a separate custom manual.
			If CustomLanguage = "Greek" Or CustomLanguage = "English" Then
				ManualFileLT = False
			End If

			If Language = "Greek" Then
				If ManualFileGR = True Then
					HelpFileSelected = "Greek"
				ElseIf ManualFileEN = True Then
					HelpFileSelected = "English"
					AppendToConsole("Το ελληνικό αρχείο βοήθειας (" & ManualFilenameGR & ") δεν υπάρχει, άνοιξε το αγγλικό αρχείο βοήθειας (" & ManualFilenameEN & ").", "Red", False)
				Else
					AppendToConsole("Δεν υπάρχει ούτε το ελληνικό, ούτε το αγγλικό αρχείο βοήθειας (" & ManualFilenameGR & " και " & ManualFilenameEN & " αντίστοιχα).", "Red", False)
				End If
			ElseIf Language = "English" Then
				If ManualFileEN = True Then
					HelpFileSelected = "English"
				ElseIf ManualFileGR = True Then
					HelpFileSelected = "Greek"
					AppendToConsole("The english help file (" & ManualFilenameEN & ") does not exist, the greek help file was opened (" & ManualFilenameGR & ").", "Red", False)
				Else
					AppendToConsole("Neither the english, nor the greek help files exist (" & ManualFilenameEN & " and " & ManualFilenameGR & " respectively).", "Red", False)
				End If
			Else
				If ManualFileLT = True Then
					HelpFileSelected = CustomLanguage
				ElseIf ManualFileEN = True Then
					HelpFileSelected = "English"
					' The placeholders are filled as follows: <0000> with the language name,
					' <1111> with the custom manual name, <2222> with the English one and <3333>
					' with the Greek one.
					AppendToConsole(Replace(Replace(Replace(Replace(GetCustomLanguageValue("NoHelpFiles1"), "<0000>", CustomLanguage), "<1111>", ManualFilenameLT), "<2222>", ManualFilenameEN), "<3333>", ManualFilenameGR), "Red", False)
				ElseIf ManualFileGR = True Then
					HelpFileSelected = "Greek"
					AppendToConsole(Replace(Replace(Replace(Replace(GetCustomLanguageValue("NoHelpFiles2"), "<0000>", CustomLanguage), "<1111>", ManualFilenameLT), "<2222>", ManualFilenameEN), "<3333>", ManualFilenameGR), "Red", False)
				Else
					AppendToConsole(Replace(Replace(Replace(Replace(GetCustomLanguageValue("NoHelpFiles3"), "<0000>", CustomLanguage), "<1111>", ManualFilenameLT), "<2222>", ManualFilenameEN), "<3333>", ManualFilenameGR), "Red", False)
				End If
			End If
			If HelpFileSelected <> "" Then
				' The path is rebuilt from the chosen language with the same "Tile mixer
				' <language> manual.pdf" pattern, so it matches the name whose existence was
				' checked.
				Process.Start(System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & "Tile mixer " & HelpFileSelected & " manual.pdf")
			End If
		Catch ex As Exception
		End Try
	End Sub

	Private Sub ButtonMinimize_Click(sender As Object, e As EventArgs) Handles ButtonMinimize.Click
		Me.WindowState = FormWindowState.Minimized
	End Sub

	''' <summary>
	''' The End statement ends the program at once, without calling Dispose or Finalize, so no
	''' closing logic of the form runs.
	''' </summary>
	Private Sub ButtonExit_Click(sender As Object, e As EventArgs) Handles ButtonExit.Click
		End
	End Sub
#End Region

#Region "Menu"
	''' <summary>
	''' Each menu handler from here down forwards to the matching button handler, so the menu and
	''' the buttons share one code path.
	''' </summary>
	Private Sub MenuJoinROMFiles_Click(sender As Object, e As EventArgs) Handles MenuJoinROMFiles.Click
		ButtonJoinROMFiles_Click(Nothing, Nothing)
	End Sub

	Private Sub MenuSeparateROMFiles_Click(sender As Object, e As EventArgs) Handles MenuSeparateROMFiles.Click
		ButtonSeparateROMFiles_Click(Nothing, Nothing)
	End Sub

	Private Sub MenuAddROMFilesInZIPFile_Click(sender As Object, e As EventArgs) Handles MenuAddROMFilesInZIPFile.Click
		ButtonAddROMInZIPFile_Click(Nothing, Nothing)
	End Sub

	Private Sub MenuExecuteExternalCommand_Click(sender As Object, e As EventArgs) Handles MenuExecuteExternalCommand.Click
		ButtonRunExternalCommand_Click(Nothing, Nothing)
	End Sub

	Private Sub MenuAction12_Click(sender As Object, e As EventArgs) Handles MenuAction12.Click
		Button12_Click(Nothing, Nothing)
	End Sub

	Private Sub MenuAction23_Click(sender As Object, e As EventArgs) Handles MenuAction23.Click
		Button23_Click(Nothing, Nothing)
	End Sub

	Private Sub MenuAction123_Click(sender As Object, e As EventArgs) Handles MenuAction123.Click
		Button123_Click(Nothing, Nothing)
	End Sub

	Private Sub MenuOpenSettings_Click(sender As Object, e As EventArgs) Handles MenuOpenSettings.Click
		ButtonOpenSettings_Click(Nothing, Nothing)
	End Sub

	Private Sub MenuSaveSettings_Click(sender As Object, e As EventArgs) Handles MenuSaveSettings.Click
		ButtonSaveSettings_Click(Nothing, Nothing)
	End Sub

	Private Sub MenuLoadSettings_Click(sender As Object, e As EventArgs) Handles MenuLoadSettings.Click
		ButtonLoadSettings_Click(Nothing, Nothing)
	End Sub

	Private Sub MenuLoadDefaultSettings_Click(sender As Object, e As EventArgs) Handles MenuLoadDefaultSettings.Click
		ButtonLoadDefaultSettings_Click(Nothing, Nothing)
	End Sub

	Private Sub MenuAbout_Click(sender As Object, e As EventArgs) Handles MenuAbout.Click
		ButtonAbout_Click(Nothing, Nothing)
	End Sub

	Private Sub MenuHelp_Click(sender As Object, e As EventArgs) Handles MenuHelp.Click
		ButtonHelp_Click(Nothing, Nothing)
	End Sub

	''' <summary>
	''' This also ends the program with End, just as ButtonExit_Click does.
	''' </summary>
	Private Sub MenuExit_Click(sender As Object, e As EventArgs) Handles MenuExit.Click
		End
	End Sub
#End Region
End Class
