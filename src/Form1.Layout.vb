' Keeps the main window's options, its collapsible group boxes and its row of action buttons in a
' consistent layout. Check boxes copy their state into matching menu items under the shared
' AlreadyChangingFlag. Clicking a caption label either toggles its check box or acts as a click on
' the plus or minus picture that is shown. Height flows one way: the ROM grid height comes from
' its row count and the room left on screen, and a change in it raises SizeChanged. That handler
' resizes GroupBoxROMFiles, restacks every box and button below it, sets the form height and then
' moves the window back above the taskbar line. FixJoinedButtons decides which combined buttons
' replace the single ones, and the BorderThickness, TaskbarHeight and TaskbarPosition fields are
' read by several steps but refreshed only in some of them.
Imports System.IO.Compression

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the check box state to its menu twin. The flag is raised during the copy, so any
    ''' handler that tests it skips while the menu item changes. A call that arrives while the flag
    ''' is already raised does nothing.
    ''' </summary>
    Private Sub CheckBoxAskBeforeOverwritingFileSelectionsFiles_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAskBeforeOverwritingFileSelectionsFiles.CheckedChanged
        If Not AlreadyChangingFlag Then
            AlreadyChangingFlag = True
            MenuAskBeforeOverwritingFileSelectionsFiles.Checked = CheckBoxAskBeforeOverwritingFileSelectionsFiles.Checked
            AlreadyChangingFlag = False
        End If
    End Sub

    ''' <summary>
    ''' Same mirroring as above, followed by a rebuild of the button row. When this handler is
    ''' entered with the flag already raised, neither the menu item nor the buttons are touched
    ''' here.
    ''' </summary>
    Private Sub CheckBoxJoinButtons12_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxJoinButtons12.CheckedChanged
        If Not AlreadyChangingFlag Then
            AlreadyChangingFlag = True
            MenuJoinButtons12.Checked = CheckBoxJoinButtons12.Checked
            AlreadyChangingFlag = False
            ' Runs only after the flag is lowered, so the rebuild happens outside the guarded
            ' section and sees the new Checked value.
            FixJoinedButtons()
        End If
    End Sub

    Private Sub CheckBoxJoinButtons23_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxJoinButtons23.CheckedChanged
        If Not AlreadyChangingFlag Then
            AlreadyChangingFlag = True
            MenuJoinButtons23.Checked = CheckBoxJoinButtons23.Checked
            AlreadyChangingFlag = False
            FixJoinedButtons()
        End If
    End Sub

    Private Sub CheckBoxJoinButtons123_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxJoinButtons123.CheckedChanged
        If Not AlreadyChangingFlag Then
            AlreadyChangingFlag = True
            MenuJoinButtons123.Checked = CheckBoxJoinButtons123.Checked
            AlreadyChangingFlag = False
            FixJoinedButtons()
        End If
    End Sub

    ''' <summary>
    ''' Clicking the caption flips the check box. The assignment raises CheckedChanged, so a label
    ''' click runs the same handler as clicking the box itself.
    ''' </summary>
    Private Sub LabelAlwaysOnTop_Click(sender As Object, e As EventArgs) Handles LabelAlwaysOnTop.Click
        CheckBoxAlwaysOnTop.Checked = InvertBoolean(CheckBoxAlwaysOnTop.Checked)
    End Sub

    Private Sub LabelShowTooltips_Click(sender As Object, e As EventArgs) Handles LabelShowTooltips.Click
        CheckBoxShowTooltips.Checked = InvertBoolean(CheckBoxShowTooltips.Checked)
    End Sub

    Private Sub LabelShowButtonInformation_Click(sender As Object, e As EventArgs) Handles LabelShowButtonInformation.Click
        CheckBoxShowButtonInformation.Checked = InvertBoolean(CheckBoxShowButtonInformation.Checked)
    End Sub

    Private Sub LabelIncludeColorsInTMFSFiles_Click(sender As Object, e As EventArgs) Handles LabelIncludeColorsInTMFSFiles.Click
        CheckBoxIncludeColorsInTMFSFiles.Checked = InvertBoolean(CheckBoxIncludeColorsInTMFSFiles.Checked)
    End Sub

    Private Sub LabelLoadSettingsAtStartup_Click(sender As Object, e As EventArgs) Handles LabelLoadSettingsAtStartup.Click
        CheckBoxLoadSettingsAtStartup.Checked = InvertBoolean(CheckBoxLoadSettingsAtStartup.Checked)
    End Sub

    Private Sub LabelLoadMostRecentFileSelectionsFileAtStartup_Click(sender As Object, e As EventArgs) Handles LabelLoadMostRecentFileSelectionsFileAtStartup.Click
        CheckBoxLoadMostRecentFileSelectionsFileAtStartup.Checked = InvertBoolean(CheckBoxLoadMostRecentFileSelectionsFileAtStartup.Checked)
    End Sub

    Private Sub LabelShowTipsAndTricksAtStartup_Click(sender As Object, e As EventArgs) Handles LabelShowTipsAndTricksAtStartup.Click
        CheckBoxShowTipsAndTricksAtStartup.Checked = InvertBoolean(CheckBoxShowTipsAndTricksAtStartup.Checked)
    End Sub

    Private Sub LabelAskBeforeOverwritingROMFiles_Click(sender As Object, e As EventArgs) Handles LabelAskBeforeOverwritingROMFiles.Click
        CheckBoxAskBeforeOverwritingROMFiles.Checked = InvertBoolean(CheckBoxAskBeforeOverwritingROMFiles.Checked)
    End Sub

    Private Sub LabelAskBeforeOverwritingUnifiedROMFile_Click(sender As Object, e As EventArgs) Handles LabelAskBeforeOverwritingUnifiedROMFile.Click
        CheckBoxAskBeforeOverwritingUnifiedROMFile.Checked = InvertBoolean(CheckBoxAskBeforeOverwritingUnifiedROMFile.Checked)
    End Sub

    Private Sub LabelAskBeforeOverwritingZIPFile_Click(sender As Object, e As EventArgs) Handles LabelAskBeforeOverwritingZIPFile.Click
        CheckBoxAskBeforeOverwritingZIPFile.Checked = InvertBoolean(CheckBoxAskBeforeOverwritingZIPFile.Checked)
    End Sub

    Private Sub LabelAskBeforeOverwritingFileSelectionsFiles_Click(sender As Object, e As EventArgs) Handles LabelAskBeforeOverwritingFileSelectionsFiles.Click
        CheckBoxAskBeforeOverwritingFileSelectionsFiles.Checked = InvertBoolean(CheckBoxAskBeforeOverwritingFileSelectionsFiles.Checked)
    End Sub

    Private Sub LabelJoinButtons12_Click(sender As Object, e As EventArgs) Handles LabelJoinButtons12.Click
        CheckBoxJoinButtons12.Checked = InvertBoolean(CheckBoxJoinButtons12.Checked)
    End Sub

    Private Sub LabelJoinButtons23_Click(sender As Object, e As EventArgs) Handles LabelJoinButtons23.Click
        CheckBoxJoinButtons23.Checked = InvertBoolean(CheckBoxJoinButtons23.Checked)
        ' Unlike the other caption labels, this one also writes its own caption to the console
        ' through AppendToConsole, with an empty second argument and False.
        AppendToConsole(LabelJoinButtons23.Text, "", False)
    End Sub

    Private Sub LabelJoinButtons123_Click(sender As Object, e As EventArgs) Handles LabelJoinButtons123.Click
        CheckBoxJoinButtons123.Checked = InvertBoolean(CheckBoxJoinButtons123.Checked)
    End Sub

    ''' <summary>
    ''' The caption acts like a click on whichever of the minus or plus pictures is visible. It
    ''' passes Nothing for both sender and event arguments, so those handlers get nothing from
    ''' either to read.
    ''' </summary>
    Private Sub LabelSettings_Click(sender As Object, e As EventArgs) Handles LabelSettings.Click
        If PictureBoxSettingsMinus.Visible Then
            PictureBoxSettingsMinus_Click(Nothing, Nothing)
        Else
            PictureBoxSettingsPlus_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub LabelROMFiles_Click(sender As Object, e As EventArgs) Handles LabelROMFiles.Click
        If PictureBoxROMFilesMinus.Visible Then
            PictureBoxROMFilesMinus_Click(Nothing, Nothing)
        Else
            PictureBoxROMFilesPlus_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub LabelUnifiedROM_Click(sender As Object, e As EventArgs) Handles LabelUnifiedROM.Click
        If PictureBoxUnifiedROMMinus.Visible Then
            PictureBoxUnifiedROMMinus_Click(Nothing, Nothing)
        Else
            PictureBoxUnifiedROMPlus_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub LabelZIPFile_Click(sender As Object, e As EventArgs) Handles LabelZIPFile.Click
        If PictureBoxZIPFileMinus.Visible Then
            PictureBoxZIPFileMinus_Click(Nothing, Nothing)
        Else
            PictureBoxZIPFilePlus_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub LabelExternalCommand_Click(sender As Object, e As EventArgs) Handles LabelExternalCommand.Click
        If PictureBoxExternalCommandMinus.Visible Then
            PictureBoxExternalCommandMinus_Click(Nothing, Nothing)
        Else
            PictureBoxExternalCommandPlus_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Lays the form out from GroupBoxSettings downward. Each step reads the Top and Height set by
    ''' the step before it, so the order of the assignments matters.
    ''' </summary>
    Private Sub FixTopPositionOfControls()

        ' When the ROM box is at full size, the grid is first capped at the room left on screen.
        ' Changing Height here raises the grid's SizeChanged, and its handler re-enters this
        ' method, so the layout below also runs in a nested pass.
        If PictureBoxROMFilesMinus.Visible AndAlso DataGridViewROMsList.Height > DataGridViewROMsListMaximumHeight() Then DataGridViewROMsList.Height = DataGridViewROMsListMaximumHeight()
        ' Each lower group box starts 7 pixels above the bottom of the one above it, so
        ' neighbouring boxes overlap by that much. Example: settings at Top 10 with Height 120
        ' puts GroupBoxROMFiles at 123.
        GroupBoxROMFiles.Top = GroupBoxSettings.Top + GroupBoxSettings.Height - 7
        GroupBoxUnifiedROM.Top = GroupBoxROMFiles.Top + GroupBoxROMFiles.Height - 7
        GroupBoxZIPFile.Top = GroupBoxUnifiedROM.Top + GroupBoxUnifiedROM.Height - 7
        GroupBoxExternalCommand.Top = GroupBoxZIPFile.Top + GroupBoxZIPFile.Height - 7
        ' The progress bar sits 6 pixels below the last box and the button row 7 pixels below the
        ' bar. Every button then shares the Top of ButtonJoinROMFiles, including Button12,
        ' Button23 and Button123, which only appear in place of the single buttons.
        ProgressBar1.Top = GroupBoxExternalCommand.Top + GroupBoxExternalCommand.Height + 6
        ButtonJoinROMFiles.Top = ProgressBar1.Top + ProgressBar1.Height + 7
        Button12.Top = ButtonJoinROMFiles.Top
        Button23.Top = ButtonJoinROMFiles.Top
        Button123.Top = ButtonJoinROMFiles.Top
        ButtonJoinROMFiles.Top = ProgressBar1.Top + ProgressBar1.Height + 7
        ButtonSeparateROMFiles.Top = ButtonJoinROMFiles.Top
        ButtonAddROMInZIPFile.Top = ButtonJoinROMFiles.Top
        ButtonRunExternalCommand.Top = ButtonJoinROMFiles.Top
        ButtonOpenSettings.Top = ButtonJoinROMFiles.Top
        ButtonSaveSettings.Top = ButtonJoinROMFiles.Top
        ButtonLoadSettings.Top = ButtonJoinROMFiles.Top
        ButtonLoadDefaultSettings.Top = ButtonJoinROMFiles.Top
        ButtonWhatsNew.Top = ButtonJoinROMFiles.Top
        ButtonTipsAndTricks.Top = ButtonJoinROMFiles.Top
        ButtonAbout.Top = ButtonJoinROMFiles.Top
        ButtonHelp.Top = ButtonJoinROMFiles.Top
        ButtonMinimize.Top = ButtonJoinROMFiles.Top
        ButtonExit.Top = ButtonJoinROMFiles.Top
        ProgressBar1.Top = GroupBoxExternalCommand.Top + GroupBoxExternalCommand.Height + 6
        ' The form ends 45 pixels below the button row, plus the status strip height weighted by
        ' BooleanTo10 of its visibility. Example: buttons at 401 with height 30 and a strip term
        ' of 22 give a form height of 498. Setting Height raises Form1_SizeChanged, which checks
        ' the window position.
        Height = ButtonJoinROMFiles.Top + ButtonJoinROMFiles.Height + StatusStrip1.Height * BooleanTo10(StatusStrip1.Visible) + 45

    End Sub

    ''' <summary>
    ''' Refits the ROM grid. It first recomputes the screen metrics. Then, only while the form is
    ''' shorter than the usable screen height, it resets the grid height and adjusts column 2 so the
    ''' columns fill the grid.
    ''' </summary>
    Private Sub ResizeDataGridViewROMsList()

        RefreshWindowsMetrics()
        ' The threshold is the screen height minus the taskbar plus two borders. Example: a 1080
        ' screen, a 40 taskbar and a border of 4 give 1048, so a 900-pixel form is refitted and a
        ' 1050-pixel one is left alone.
        If Me.Height - (My.Computer.Screen.Bounds.Size.Height - TaskbarHeight + 2 * BorderThickness) < 0 Then

            ' Try to meet height
            Dim LinesInDataGridViewROMsList As Integer = DataGridViewROMsList.RowCount
            If LinesInDataGridViewROMsList < 4 Then LinesInDataGridViewROMsList = 4
            If LinesInDataGridViewROMsList > 16 Then LinesInDataGridViewROMsList = 16
            ' A changed height raises SizeChanged, which relays out the form before the columns
            ' are touched.
            DataGridViewROMsList.Height = DataGridViewROMsListHeight()
            ' Reads the grid's own child scroll bar controls; First expects one of each type among
            ' them. Without a visible vertical bar, column 2 takes whatever width columns 0 and 1
            ' leave, less 3 pixels. Example: a 500-wide grid with columns of 60 and 120 gives
            ' column 2 a width of 317.
            If Not DataGridViewROMsList.Controls.OfType(Of VScrollBar).First.Visible Then

                ' Try to meet width
                DataGridViewROMsList.Columns(2).Width = DataGridViewROMsList.Width - DataGridViewROMsList.Columns.Item(0).Width - DataGridViewROMsList.Columns.Item(1).Width - 3

            Else

                ' With a vertical scroll bar, column 2 is narrowed one pixel at a time until the
                ' horizontal bar disappears. It stops at a width of 10, tested before each step so
                ' that the nested calls from ColumnWidthChanged stop too.
                Do While DataGridViewROMsList.Controls.OfType(Of HScrollBar).First.Visible
                    If DataGridViewROMsList.Columns.Item(2).Width <= 10 Then Exit Do
                    DataGridViewROMsList.Columns(2).Width -= 1
                Loop

            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs whenever the grid height changes, including the changes made in this file. The box
    ''' height must be set before the stacking, because FixTopPositionOfControls reads
    ''' GroupBoxROMFiles.Height. The window is moved last, once the final form height is known, and
    ''' SuspendLayout with ResumeLayout brackets the three steps.
    ''' </summary>
    Private Sub DataGridViewROMsList_SizeChanged(sender As Object, e As EventArgs) Handles DataGridViewROMsList.SizeChanged

        Me.SuspendLayout()
        FixGroupBoxROMFilesHeight()
        FixTopPositionOfControls()
        MoveFormIfNeeded()
        Me.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Moves the window up when its bottom edge reaches the taskbar line. It uses TaskbarHeight and
    ''' TaskbarPosition as last cached by RefreshWindowsMetrics, and BorderThickness as last stored
    ''' by any method that sets it.
    ''' </summary>
    Private Sub MoveFormIfNeeded()

        Me.SuspendLayout()
        If Me.Top + Me.Height >= My.Computer.Screen.Bounds.Size.Height - TaskbarHeight Then
            ' A window taller than the whole screen, borders included, is pinned to the top edge
            ' instead.
            If Me.Height + 2 * BorderThickness > My.Computer.Screen.Bounds.Size.Height Then
                Me.Top = 0
            Else
                If TaskbarPosition = "Top" Then
                    ' With the taskbar at the top, only the screen height bounds the bottom.
                    ' Example: a 1080 screen, a 700 form and a border of 4 give Top 387.
                    Me.Top = My.Computer.Screen.Bounds.Size.Height - Me.Height + 2 * BorderThickness - 1
                Else
                    ' Otherwise the taskbar height is also taken off. Example: a 1080 screen, a 40
                    ' taskbar, a 700 form and a border of 4 give Top 347, with the bottom edge at
                    ' 1047. A following Move event re-enters with the same numbers and computes
                    ' the same Top.
                    Me.Top = My.Computer.Screen.Bounds.Size.Height - Me.Height - TaskbarHeight + 2 * BorderThickness - 1
                End If
            End If
        End If
        Me.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Re-checks the on-screen position after every resize, including the height set by
    ''' FixTopPositionOfControls.
    ''' </summary>
    Private Sub Form1_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged

        MoveFormIfNeeded()

    End Sub

    ''' <summary>
    ''' Also re-checks after every move, so a window moved down past the taskbar line is pulled back
    ''' up. Setting Top inside MoveFormIfNeeded raises this event again.
    ''' </summary>
    Private Sub Form1_Move(sender As Object, e As EventArgs) Handles Me.Move

        MoveFormIfNeeded()

    End Sub

    ''' <summary>
    ''' Reapplies the computed grid height when the status strip appears or disappears. If the value
    ''' differs, the grid's SizeChanged chain restacks the controls and resizes the form, whose
    ''' height counts the strip through its visibility.
    ''' </summary>
    Private Sub StatusStrip1_VisibleChanged(sender As Object, e As EventArgs) Handles StatusStrip1.VisibleChanged

        DataGridViewROMsList.Height = DataGridViewROMsListHeight()

    End Sub

    ''' <summary>
    ''' Keeps GroupBoxROMFiles in step with the grid. At full size its height is the grid height
    ''' plus the fixed margin in GroupBoxROMFilesHeightMinusDataGridViewROMsListHeight. Collapsed,
    ''' it ends one pixel below the top of CheckBoxProtectROMsList, matching the collapsed grid
    ''' height.
    ''' </summary>
    Private Sub FixGroupBoxROMFilesHeight()

        If PictureBoxROMFilesMinus.Visible Then
            GroupBoxROMFiles.Height = DataGridViewROMsList.Height + GroupBoxROMFilesHeightMinusDataGridViewROMsListHeight
        Else
            GroupBoxROMFiles.Height = CheckBoxProtectROMsList.Top + 1
        End If

    End Sub

    ''' <summary>
    ''' Caches the border thickness and the taskbar size and side for MoveFormIfNeeded and
    ''' ResizeDataGridViewROMsList. Those fields keep their old values until this method runs again.
    ''' </summary>
    Private Sub RefreshWindowsMetrics()

        BorderThickness = GetSystemMetrics(32)
        TaskbarHeight = GetTaskbarHeight()
        TaskbarPosition = GetTaskbarPosition()

    End Sub

    ''' <summary>
    ''' Sums every vertical part of the window except GroupBoxROMFiles: two borders, the title bar
    ''' and the bottom of the settings box. It also adds the three lower boxes less their 7-pixel
    ''' overlaps, the progress bar with its 6-pixel gap and the button row with its 7-pixel gap. The
    ''' status strip is counted whether or not it is visible.
    ''' </summary>
    Private Function CalculateTotalHeightButGroupBoxROMFiles() As Integer

        BorderThickness = GetSystemMetrics(32)
        ' CalculateTitlebarHeight is itself the form height minus all the other terms and
        ' GroupBoxROMFiles.Height. So, provided BorderThickness reads the same in both calls, this
        ' sum comes out as Me.Height minus GroupBoxROMFiles.Height.
        Return 0 + BorderThickness * 2 + CalculateTitlebarHeight() + (GroupBoxSettings.Top + GroupBoxSettings.Height) + (GroupBoxUnifiedROM.Height - 7) + (GroupBoxZIPFile.Height - 7) + (GroupBoxExternalCommand.Height - 7) + (ProgressBar1.Height + 6) + (ButtonJoinROMFiles.Height + 7) + StatusStrip1.Height

    End Function

    ''' <summary>
    ''' The same sum without the title bar; CalculateTitlebarHeight subtracts this from the form
    ''' height.
    ''' </summary>
    Private Function CalculateTotalHeightButGroupBoxROMFilesAndTitlebar() As Integer

        BorderThickness = GetSystemMetrics(32)
        Return 0 + BorderThickness * 2 + (GroupBoxSettings.Top + GroupBoxSettings.Height) + (GroupBoxUnifiedROM.Height - 7) + (GroupBoxZIPFile.Height - 7) + (GroupBoxExternalCommand.Height - 7) + (ProgressBar1.Height + 6) + (ButtonJoinROMFiles.Height + 7) + StatusStrip1.Height

    End Function

    ''' <summary>
    ''' The title bar height is not queried but inferred as whatever the form height leaves over
    ''' after the other parts, so it absorbs any pixels the fixed gaps do not account for. Example:
    ''' a 700 form, other parts of 420 and a ROM box of 250 give 30.
    ''' </summary>
    Private Function CalculateTitlebarHeight() As Integer

        ' CalculateTitlebarHeight value + GroupBoxROMFiles.Height = Form1.Height - CalculateTotalHeightButGroupBoxROMFilesAndTitlebar
        Return Me.Height - CalculateTotalHeightButGroupBoxROMFilesAndTitlebar() - GroupBoxROMFiles.Height

    End Function

    ''' <summary>
    ''' Room for GroupBoxROMFiles when the window ends at the taskbar. The subtracted total equals
    ''' Me.Height minus the current box height, so a 1080 screen, a 40 taskbar, a 700 form and a 250
    ''' box give 1080 - 40 - 450 = 590. It calls GetTaskbarHeight directly instead of using the
    ''' cached field.
    ''' </summary>
    Private Function GroupBoxROMFilesMaximumHeight() As Integer

        ' End of GroupBoxROMFiles.Height = Taskbar.Top
        Return My.Computer.Screen.Bounds.Size.Height - GetTaskbarHeight() - CalculateTotalHeightButGroupBoxROMFiles()

    End Function

    ''' <summary>
    ''' The two GroupBoxROMFilesHeightMinusDataGridViewROMsListHeight terms cancel. The result is
    ''' the box maximum minus the grid's top minus 2. Example: 440 - 20 - 2 = 418.
    ''' </summary>
    Private Function DataGridViewROMsListMaximumHeight() As Integer

        ' End of DataGridViewROMsList.Height = GroupBoxROMFiles.Height - GroupBoxROMFilesHeightMinusDataGridViewROMsListHeight - DataGridViewROMsList.Top + GroupBoxROMFilesHeightMinusDataGridViewROMsListHeight - 2
        Return GroupBoxROMFilesMaximumHeight() - GroupBoxROMFilesHeightMinusDataGridViewROMsListHeight - DataGridViewROMsList.Top + GroupBoxROMFilesHeightMinusDataGridViewROMsListHeight - 2

    End Function

    ''' <summary>
    ''' Height that shows a given number of rows. Passing 0 means use
    ''' CountFilesInDataGridViewROMsList, and the count is clamped to 4 through 16, so a negative
    ''' argument also becomes 4. Example: header 23 and row 22 with 10 files give 23 + 2 + 220 =
    ''' 245; 2 files show 4 rows for 113; 30 files show 16 rows for 377.
    ''' </summary>
    Private Function DataGridViewROMsListNormalHeight(Optional LinesInDataGridViewROMsList As Integer = 0) As Integer

        If LinesInDataGridViewROMsList = 0 Then LinesInDataGridViewROMsList = CountFilesInDataGridViewROMsList()
        If LinesInDataGridViewROMsList < 4 Then LinesInDataGridViewROMsList = 4
        If LinesInDataGridViewROMsList > 16 Then LinesInDataGridViewROMsList = 16
        Return DataGridViewROMsList.ColumnHeadersHeight + 2 + LinesInDataGridViewROMsList * DataGridViewROMsList.RowTemplate.Height

    End Function

    ''' <summary>
    ''' Picks the grid height for the current state. At full size it uses the row-based height
    ''' unless that does not fit under the maximum, in which case it uses the maximum; collapsed, it
    ''' uses the fixed collapsed height.
    ''' </summary>
    Private Function DataGridViewROMsListHeight() As Integer

        ' End of DataGridViewROMsList.Height = GroupBoxROMFiles.Height - GroupBoxROMFilesHeightMinusDataGridViewROMsListHeight - DataGridViewROMsList.Top + GroupBoxROMFilesHeightMinusDataGridViewROMsListHeight - 2
        If PictureBoxROMFilesMinus.Visible Then
            Dim MaximumHeight As Integer = DataGridViewROMsListMaximumHeight()
            Dim NormalHeight As Integer = DataGridViewROMsListNormalHeight()
            ' Example: a maximum of 300 with a normal height of 245 returns 245. With 30 files the
            ' normal height of 377 is not below 300, so 300 is returned.
            If NormalHeight < MaximumHeight Then
                If NormalHeight > DataGridViewROMsListNormalHeight(16) Then NormalHeight = DataGridViewROMsListNormalHeight(16)
                Return NormalHeight
            Else
                Return MaximumHeight
            End If
        Else
            ' Collapsed height, the same as the box's collapsed height in
            ' FixGroupBoxROMFilesHeight.
            Return CheckBoxProtectROMsList.Top + 1
        End If

    End Function

    ''' <summary>
    ''' Chooses which action buttons show, based on the three join check boxes and on which single
    ''' buttons are enabled. Button12 takes the place of ButtonSeparateROMFiles and
    ''' ButtonAddROMInZIPFile, Button23 of ButtonAddROMInZIPFile and ButtonRunExternalCommand, and
    ''' Button123 of all three. A combined button replaces its singles only when every one of them
    ''' is enabled. The Enabled states are read at the moment of the call.
    ''' </summary>
    Private Sub FixJoinedButtons()

        ' No join box checked: every single button shows and every combined one is hidden.
        If Not CheckBoxJoinButtons12.Checked And Not CheckBoxJoinButtons23.Checked And Not CheckBoxJoinButtons123.Checked Then
            ButtonSeparateROMFiles.Visible = True
            ButtonAddROMInZIPFile.Visible = True
            ButtonRunExternalCommand.Visible = True
            Button12.Visible = False
            Button23.Visible = False
            Button123.Visible = False
        ElseIf CheckBoxJoinButtons12.Checked And Not CheckBoxJoinButtons23.Checked And Not CheckBoxJoinButtons123.Checked Then
            ButtonRunExternalCommand.Visible = True
            Button23.Visible = False
            Button123.Visible = False
            If ButtonSeparateROMFiles.Enabled And ButtonAddROMInZIPFile.Enabled Then
                ButtonSeparateROMFiles.Visible = False
                ButtonAddROMInZIPFile.Visible = False
                Button12.Visible = True
            Else
                ButtonSeparateROMFiles.Visible = True
                ButtonAddROMInZIPFile.Visible = True
                Button12.Visible = False
            End If
        ElseIf Not CheckBoxJoinButtons12.Checked And CheckBoxJoinButtons23.Checked And Not CheckBoxJoinButtons123.Checked Then
            ButtonSeparateROMFiles.Visible = True
            Button12.Visible = False
            Button123.Visible = False
            If ButtonAddROMInZIPFile.Enabled And ButtonRunExternalCommand.Enabled Then
                ButtonAddROMInZIPFile.Visible = False
                ButtonRunExternalCommand.Visible = False
                Button23.Visible = True
            Else
                ButtonAddROMInZIPFile.Visible = True
                ButtonRunExternalCommand.Visible = True
                Button23.Visible = False
            End If
        ElseIf Not CheckBoxJoinButtons12.Checked And Not CheckBoxJoinButtons23.Checked And CheckBoxJoinButtons123.Checked Then
            If ButtonSeparateROMFiles.Enabled And ButtonAddROMInZIPFile.Enabled And ButtonRunExternalCommand.Enabled Then
                ButtonSeparateROMFiles.Visible = False
                ButtonAddROMInZIPFile.Visible = False
                ButtonRunExternalCommand.Visible = False
                Button12.Visible = False
                Button23.Visible = False
                Button123.Visible = True
            Else
                ButtonSeparateROMFiles.Visible = True
                ButtonAddROMInZIPFile.Visible = True
                ButtonRunExternalCommand.Visible = True
                Button12.Visible = False
                Button23.Visible = False
                Button123.Visible = False
            End If
        ElseIf CheckBoxJoinButtons12.Checked And CheckBoxJoinButtons23.Checked And Not CheckBoxJoinButtons123.Checked Then
            Button123.Visible = False
            If Not ButtonSeparateROMFiles.Enabled And Not ButtonAddROMInZIPFile.Enabled And Not ButtonRunExternalCommand.Enabled Then
                ButtonSeparateROMFiles.Visible = True
                ButtonAddROMInZIPFile.Visible = True
                ButtonRunExternalCommand.Visible = True
                Button12.Visible = False
                Button23.Visible = False
            ElseIf ButtonSeparateROMFiles.Enabled And Not ButtonAddROMInZIPFile.Enabled And Not ButtonRunExternalCommand.Enabled Then
                ButtonSeparateROMFiles.Visible = True
                ButtonAddROMInZIPFile.Visible = True
                ButtonRunExternalCommand.Visible = True
                Button12.Visible = False
                Button23.Visible = False
            ElseIf Not ButtonSeparateROMFiles.Enabled And ButtonAddROMInZIPFile.Enabled And Not ButtonRunExternalCommand.Enabled Then
                ButtonSeparateROMFiles.Visible = True
                ButtonAddROMInZIPFile.Visible = True
                ButtonRunExternalCommand.Visible = True
                Button12.Visible = False
                Button23.Visible = False
            ElseIf Not ButtonSeparateROMFiles.Enabled And Not ButtonAddROMInZIPFile.Enabled And ButtonRunExternalCommand.Enabled Then
                ButtonSeparateROMFiles.Visible = True
                ButtonAddROMInZIPFile.Visible = True
                ButtonRunExternalCommand.Visible = True
                Button12.Visible = False
                Button23.Visible = False
            ElseIf ButtonSeparateROMFiles.Enabled And ButtonAddROMInZIPFile.Enabled And Not ButtonRunExternalCommand.Enabled Then
                ButtonSeparateROMFiles.Visible = False
                ButtonAddROMInZIPFile.Visible = False
                ButtonRunExternalCommand.Visible = True
                Button12.Visible = True
                Button23.Visible = False
            ElseIf ButtonSeparateROMFiles.Enabled And Not ButtonAddROMInZIPFile.Enabled And ButtonRunExternalCommand.Enabled Then
                ButtonSeparateROMFiles.Visible = True
                ButtonAddROMInZIPFile.Visible = True
                ButtonRunExternalCommand.Visible = True
                Button12.Visible = False
                Button23.Visible = False
            ElseIf Not ButtonSeparateROMFiles.Enabled And ButtonAddROMInZIPFile.Enabled And ButtonRunExternalCommand.Enabled Then
                ButtonSeparateROMFiles.Visible = True
                ButtonAddROMInZIPFile.Visible = False
                ButtonRunExternalCommand.Visible = False
                Button12.Visible = False
                Button23.Visible = True
            Else
                ButtonSeparateROMFiles.Visible = False
                ButtonAddROMInZIPFile.Visible = False
                ButtonRunExternalCommand.Visible = True
                Button12.Visible = True
                Button23.Visible = False
            End If
        ElseIf CheckBoxJoinButtons12.Checked And Not CheckBoxJoinButtons23.Checked And CheckBoxJoinButtons123.Checked Then
            Button23.Visible = False
            If Not ButtonSeparateROMFiles.Enabled And Not ButtonAddROMInZIPFile.Enabled And Not ButtonRunExternalCommand.Enabled Then
                ButtonSeparateROMFiles.Visible = True
                ButtonAddROMInZIPFile.Visible = True
                ButtonRunExternalCommand.Visible = True
                Button12.Visible = False
                Button123.Visible = False
            ElseIf ButtonSeparateROMFiles.Enabled And Not ButtonAddROMInZIPFile.Enabled And Not ButtonRunExternalCommand.Enabled Then
                ButtonSeparateROMFiles.Visible = True
                ButtonAddROMInZIPFile.Visible = True
                ButtonRunExternalCommand.Visible = True
                Button12.Visible = False
                Button123.Visible = False
            ElseIf Not ButtonSeparateROMFiles.Enabled And ButtonAddROMInZIPFile.Enabled And Not ButtonRunExternalCommand.Enabled Then
                ButtonSeparateROMFiles.Visible = True
                ButtonAddROMInZIPFile.Visible = True
                ButtonRunExternalCommand.Visible = True
                Button12.Visible = False
                Button123.Visible = False
            ElseIf Not ButtonSeparateROMFiles.Enabled And Not ButtonAddROMInZIPFile.Enabled And ButtonRunExternalCommand.Enabled Then
                ButtonSeparateROMFiles.Visible = True
                ButtonAddROMInZIPFile.Visible = True
                ButtonRunExternalCommand.Visible = True
                Button12.Visible = False
                Button123.Visible = False
            ElseIf ButtonSeparateROMFiles.Enabled And ButtonAddROMInZIPFile.Enabled And Not ButtonRunExternalCommand.Enabled Then
                ButtonSeparateROMFiles.Visible = False
                ButtonAddROMInZIPFile.Visible = False
                ButtonRunExternalCommand.Visible = True
                Button12.Visible = True
                Button123.Visible = False
            ElseIf ButtonSeparateROMFiles.Enabled And Not ButtonAddROMInZIPFile.Enabled And ButtonRunExternalCommand.Enabled Then
                ButtonSeparateROMFiles.Visible = True
                ButtonAddROMInZIPFile.Visible = True
                ButtonRunExternalCommand.Visible = True
                Button12.Visible = False
                Button123.Visible = False
            ElseIf Not ButtonSeparateROMFiles.Enabled And ButtonAddROMInZIPFile.Enabled And ButtonRunExternalCommand.Enabled Then
                ButtonSeparateROMFiles.Visible = True
                ButtonAddROMInZIPFile.Visible = True
                ButtonRunExternalCommand.Visible = True
                Button12.Visible = False
                Button123.Visible = False
            Else
                ButtonSeparateROMFiles.Visible = False
                ButtonAddROMInZIPFile.Visible = False
                ButtonRunExternalCommand.Visible = False
                Button12.Visible = False
                Button123.Visible = True
            End If
        ElseIf Not CheckBoxJoinButtons12.Checked And CheckBoxJoinButtons23.Checked And CheckBoxJoinButtons123.Checked Then
            Button12.Visible = False
            ButtonSeparateROMFiles.Visible = True
            If Not ButtonSeparateROMFiles.Enabled And Not ButtonAddROMInZIPFile.Enabled And Not ButtonRunExternalCommand.Enabled Then
                ButtonAddROMInZIPFile.Visible = True
                ButtonRunExternalCommand.Visible = True
                Button23.Visible = False
                Button123.Visible = False
            ElseIf ButtonSeparateROMFiles.Enabled And Not ButtonAddROMInZIPFile.Enabled And Not ButtonRunExternalCommand.Enabled Then
                ButtonAddROMInZIPFile.Visible = True
                ButtonRunExternalCommand.Visible = True
                Button23.Visible = False
                Button123.Visible = False
            ElseIf Not ButtonSeparateROMFiles.Enabled And ButtonAddROMInZIPFile.Enabled And Not ButtonRunExternalCommand.Enabled Then
                ButtonAddROMInZIPFile.Visible = True
                ButtonRunExternalCommand.Visible = True
                Button23.Visible = False
                Button123.Visible = False
            ElseIf Not ButtonSeparateROMFiles.Enabled And Not ButtonAddROMInZIPFile.Enabled And ButtonRunExternalCommand.Enabled Then
                ButtonAddROMInZIPFile.Visible = True
                ButtonRunExternalCommand.Visible = True
                Button23.Visible = False
                Button123.Visible = False
            ElseIf ButtonSeparateROMFiles.Enabled And ButtonAddROMInZIPFile.Enabled And Not ButtonRunExternalCommand.Enabled Then
                ButtonAddROMInZIPFile.Visible = True
                ButtonRunExternalCommand.Visible = True
                Button23.Visible = False
                Button123.Visible = False
            ElseIf ButtonSeparateROMFiles.Enabled And Not ButtonAddROMInZIPFile.Enabled And ButtonRunExternalCommand.Enabled Then
                ButtonAddROMInZIPFile.Visible = True
                ButtonRunExternalCommand.Visible = True
                Button23.Visible = False
                Button123.Visible = False
            ElseIf Not ButtonSeparateROMFiles.Enabled And ButtonAddROMInZIPFile.Enabled And ButtonRunExternalCommand.Enabled Then
                ButtonAddROMInZIPFile.Visible = False
                ButtonRunExternalCommand.Visible = False
                Button23.Visible = True
                Button123.Visible = False
            Else
                ButtonSeparateROMFiles.Visible = False
                ButtonAddROMInZIPFile.Visible = False
                ButtonRunExternalCommand.Visible = False
                Button23.Visible = False
                Button123.Visible = True
            End If
        Else
            If Not ButtonSeparateROMFiles.Enabled And Not ButtonAddROMInZIPFile.Enabled And Not ButtonRunExternalCommand.Enabled Then
                ButtonSeparateROMFiles.Visible = True
                ButtonAddROMInZIPFile.Visible = True
                ButtonRunExternalCommand.Visible = True
                Button12.Visible = False
                Button23.Visible = False
                Button123.Visible = False
            ElseIf ButtonSeparateROMFiles.Enabled And Not ButtonAddROMInZIPFile.Enabled And Not ButtonRunExternalCommand.Enabled Then
                ButtonSeparateROMFiles.Visible = True
                ButtonAddROMInZIPFile.Visible = True
                ButtonRunExternalCommand.Visible = True
                Button12.Visible = False
                Button23.Visible = False
                Button123.Visible = False
            ElseIf Not ButtonSeparateROMFiles.Enabled And ButtonAddROMInZIPFile.Enabled And Not ButtonRunExternalCommand.Enabled Then
                ButtonSeparateROMFiles.Visible = True
                ButtonAddROMInZIPFile.Visible = True
                ButtonRunExternalCommand.Visible = True
                Button12.Visible = False
                Button23.Visible = False
                Button123.Visible = False
            ElseIf Not ButtonSeparateROMFiles.Enabled And Not ButtonAddROMInZIPFile.Enabled And ButtonRunExternalCommand.Enabled Then
                ButtonSeparateROMFiles.Visible = True
                ButtonAddROMInZIPFile.Visible = True
                ButtonRunExternalCommand.Visible = True
                Button12.Visible = False
                Button23.Visible = False
                Button123.Visible = False
            ElseIf ButtonSeparateROMFiles.Enabled And ButtonAddROMInZIPFile.Enabled And Not ButtonRunExternalCommand.Enabled Then
                ButtonSeparateROMFiles.Visible = False
                ButtonAddROMInZIPFile.Visible = False
                ButtonRunExternalCommand.Visible = True
                Button12.Visible = True
                Button23.Visible = False
                Button123.Visible = False
            ElseIf ButtonSeparateROMFiles.Enabled And Not ButtonAddROMInZIPFile.Enabled And ButtonRunExternalCommand.Enabled Then
                ButtonSeparateROMFiles.Visible = True
                ButtonAddROMInZIPFile.Visible = True
                ButtonRunExternalCommand.Visible = True
                Button12.Visible = False
                Button23.Visible = False
                Button123.Visible = False
            ElseIf Not ButtonSeparateROMFiles.Enabled And ButtonAddROMInZIPFile.Enabled And ButtonRunExternalCommand.Enabled Then
                ButtonSeparateROMFiles.Visible = True
                ButtonAddROMInZIPFile.Visible = False
                ButtonRunExternalCommand.Visible = False
                Button12.Visible = False
                Button23.Visible = True
                Button123.Visible = False
            Else
                ButtonSeparateROMFiles.Visible = False
                ButtonAddROMInZIPFile.Visible = False
                ButtonRunExternalCommand.Visible = False
                Button12.Visible = False
                Button23.Visible = False
                Button123.Visible = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Accepts a drag only when it carries a file list. Any other payload gets
    ''' DragDropEffects.None, so it cannot be dropped on the grid.
    ''' </summary>
    Private Sub DataGridViewROMsList_DragEnter(sender As Object, e As DragEventArgs) Handles DataGridViewROMsList.DragEnter

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub

End Class
