' Shows hover hints and disabled-reason texts on the main form and keeps each option menu item in
' step with its matching check box. The hover handlers copy a control's Tag into
' ControlInformation and clear it when the pointer leaves. Each option menu Click flips the item's
' Checked state and copies it to its paired check box while AlreadyChangingFlag is set. Some
' toggles then re-run a layout helper. The form's own MouseMove tests the pointer against four
' buttons in screen coordinates and shows a reason text from one of the Disabled...Text functions.
' Those functions choose the text from ActionFlag and the Language string.
Imports System.Drawing.Drawing2D
Imports System.IO.Compression

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Runs on every pointer move, not only on entry. Form1_MouseMove may have switched
    ''' ControlInformation to the disabled color, so the normal color has to be set again before the
    ''' Tag text is shown.
    ''' </summary>
    Private Sub ButtonMinimize_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonMinimize.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = ButtonMinimize.Tag

    End Sub
    ''' <summary>
    ''' Clears the hint so that a stale description does not stay visible once the pointer is away
    ''' from the button.
    ''' </summary>
    Private Sub ButtonMinimize_MouseLeave(sender As Object, e As EventArgs) Handles ButtonMinimize.MouseLeave
        ControlInformation.Text = ""

    End Sub
    ''' <summary>
    ''' Works the same way as the minimize button: the normal color is restored first, then the
    ''' button's Tag text is shown.
    ''' </summary>
    Private Sub ButtonExit_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonExit.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = ButtonExit.Tag

    End Sub
    Private Sub ButtonExit_MouseLeave(sender As Object, e As EventArgs) Handles ButtonExit.MouseLeave
        ControlInformation.Text = ""

    End Sub
    ''' <summary>
    ''' Resets the color and blanks the text. Moving onto the strip therefore ends any
    ''' disabled-button message left by Form1_MouseMove, whose Else branch only runs while the
    ''' pointer is over the form itself.
    ''' </summary>
    Private Sub StatusStrip1_MouseMove(sender As Object, e As MouseEventArgs) Handles StatusStrip1.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = ""

    End Sub
    Private Sub StatusStrip1_MouseLeave(sender As Object, e As EventArgs) Handles StatusStrip1.MouseLeave
        ControlInformation.Text = ""

    End Sub
    ''' <summary>
    ''' When the pointer is over the hint label, the label shows its own Tag, so hovering the label
    ''' explains what the label is for.
    ''' </summary>
    Private Sub ControlInformation_MouseMove(sender As Object, e As MouseEventArgs) Handles ControlInformation.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = ControlInformation.Tag

    End Sub
    Private Sub ControlInformation_MouseLeave(sender As Object, e As EventArgs) Handles ControlInformation.MouseLeave
        ControlInformation.Text = ""

    End Sub

    ''' <summary>
    ''' AlreadyChangingFlag works as a re-entrancy guard shared by every option toggle in this file.
    ''' While it is True, a second click path that tests the same flag does nothing. This stops the
    ''' menu and its check box from flipping each other back and forth.
    ''' </summary>
    Private Sub MenuShowTooltips_Click(sender As Object, e As EventArgs) Handles MenuShowTooltips.Click
        If AlreadyChangingFlag = False Then
            AlreadyChangingFlag = True

            ' The handler flips Checked itself instead of relying on automatic checking. Here the
            ' grid's cell tooltips follow the new state right away; ToolTip1 follows through the
            ' CheckStateChanged handler below.
            If MenuShowTooltips.Checked = False Then
                MenuShowTooltips.Checked = True
                DataGridViewROMsList.ShowCellToolTips = True

            Else
                MenuShowTooltips.Checked = False
                DataGridViewROMsList.ShowCellToolTips = False

            End If

            ' The paired check box is set while the flag is still True. Any handler that runs from
            ' this change and tests the flag will see a change already in progress and will not
            ' toggle the menu a second time.
            CheckBoxShowTooltips.Checked = MenuShowTooltips.Checked

            ' The flag must be cleared on every path through the block; otherwise every later
            ' toggle in this file would be ignored.
            AlreadyChangingFlag = False

        End If

    End Sub
    ''' <summary>
    ''' Reacts to any change of Checked, whether it comes from the Click handler above or from code
    ''' that sets the menu directly, so ToolTip1 always matches the menu state.
    ''' </summary>
    Private Sub MenuShowTooltips_CheckStateChanged(sender As Object, e As EventArgs) Handles MenuShowTooltips.CheckStateChanged
        ' Turning ToolTip1 off hides all of its control tooltips at once. The grid's cell tooltips
        ' are switched separately in the Click handler.
        ToolTip1.Active = MenuShowTooltips.Checked

    End Sub
    ''' <summary>
    ''' Same toggle-and-mirror pattern as the tooltip option. Showing or hiding the status strip
    ''' itself happens in MenuShowButtonInformation_CheckedChanged, which fires when Checked is
    ''' assigned here.
    ''' </summary>
    Private Sub MenuShowButtonInformation_Click(sender As Object, e As EventArgs) Handles MenuShowButtonInformation.Click
        If AlreadyChangingFlag = False Then
            AlreadyChangingFlag = True

            If MenuShowButtonInformation.Checked = False Then
                MenuShowButtonInformation.Checked = True

            Else
                MenuShowButtonInformation.Checked = False

            End If

            CheckBoxShowButtonInformation.Checked = MenuShowButtonInformation.Checked

            ' Runs after the strip's visibility has changed and while the flag is still True, so
            ' control positions are recalculated for the new strip state before another toggle can
            ' start.
            FixTopPositionOfControls()

            AlreadyChangingFlag = False

        End If

    End Sub
    ''' <summary>
    ''' Only the menu and the check box are kept in step here; the stored Checked state is what the
    ''' rest of the form reads when TMFS files are written.
    ''' </summary>
    Private Sub MenuIncludeColorsInTMFSFiles_Click(sender As Object, e As EventArgs) Handles MenuIncludeColorsInTMFSFiles.Click
        If AlreadyChangingFlag = False Then
            AlreadyChangingFlag = True

            If MenuIncludeColorsInTMFSFiles.Checked = False Then
                MenuIncludeColorsInTMFSFiles.Checked = True

            Else
                MenuIncludeColorsInTMFSFiles.Checked = False

            End If

            CheckBoxIncludeColorsInTMFSFiles.Checked = MenuIncludeColorsInTMFSFiles.Checked

            AlreadyChangingFlag = False

        End If

    End Sub
    ''' <summary>
    ''' Toggles the startup setting and mirrors it to the check box. Nothing else changes at once;
    ''' the value matters only at the next start.
    ''' </summary>
    Private Sub MenuLoadSettingsAtStartup_Click(sender As Object, e As EventArgs) Handles MenuLoadSettingsAtStartup.Click
        If AlreadyChangingFlag = False Then
            AlreadyChangingFlag = True

            If MenuLoadSettingsAtStartup.Checked = False Then
                MenuLoadSettingsAtStartup.Checked = True

            Else
                MenuLoadSettingsAtStartup.Checked = False

            End If

            CheckBoxLoadSettingsAtStartup.Checked = MenuLoadSettingsAtStartup.Checked

            AlreadyChangingFlag = False

        End If

    End Sub
    ''' <summary>
    ''' Same pattern for loading the most recent file-selections file at startup: flip the menu,
    ''' mirror it to the check box, release the guard.
    ''' </summary>
    Private Sub MenuLoadMostRecentFileSelectionsFileAtStartup_Click(sender As Object, e As EventArgs) Handles MenuLoadMostRecentFileSelectionsFileAtStartup.Click
        If AlreadyChangingFlag = False Then
            AlreadyChangingFlag = True

            If MenuLoadMostRecentFileSelectionsFileAtStartup.Checked = False Then
                MenuLoadMostRecentFileSelectionsFileAtStartup.Checked = True

            Else
                MenuLoadMostRecentFileSelectionsFileAtStartup.Checked = False

            End If

            CheckBoxLoadMostRecentFileSelectionsFileAtStartup.Checked = MenuLoadMostRecentFileSelectionsFileAtStartup.Checked

            AlreadyChangingFlag = False

        End If

    End Sub
    ''' <summary>
    ''' Same pattern for the tips-and-tricks startup option.
    ''' </summary>
    Private Sub MenuShowTipsAndTricksAtStartup_Click(sender As Object, e As EventArgs) Handles MenuShowTipsAndTricksAtStartup.Click
        If AlreadyChangingFlag = False Then
            AlreadyChangingFlag = True

            If MenuShowTipsAndTricksAtStartup.Checked = False Then
                MenuShowTipsAndTricksAtStartup.Checked = True

            Else
                MenuShowTipsAndTricksAtStartup.Checked = False

            End If

            CheckBoxShowTipsAndTricksAtStartup.Checked = MenuShowTipsAndTricksAtStartup.Checked

            AlreadyChangingFlag = False

        End If

    End Sub
    ''' <summary>
    ''' The three join options share FixJoinedButtons. For example, checking 1-2 while 2-3 is
    ''' already checked leaves both flags on, and FixJoinedButtons then sees both.
    ''' </summary>
    Private Sub MenuJoinButtons12_Click(sender As Object, e As EventArgs) Handles MenuJoinButtons12.Click
        If AlreadyChangingFlag = False Then
            AlreadyChangingFlag = True

            If MenuJoinButtons12.Checked = False Then
                MenuJoinButtons12.Checked = True

            Else
                MenuJoinButtons12.Checked = False

            End If

            CheckBoxJoinButtons12.Checked = MenuJoinButtons12.Checked

            ' Unlike the ShowButtonInformation toggle, the guard is released before the layout
            ' call. FixJoinedButtons therefore runs with AlreadyChangingFlag False, as it would
            ' when called from anywhere else.
            AlreadyChangingFlag = False

            ' Called only inside the guarded block, so a click that arrives while another change
            ' is in progress does not re-run the layout.
            FixJoinedButtons()

        End If

    End Sub
    ''' <summary>
    ''' Same as the 1-2 join toggle, for buttons 2 and 3: mirror to the check box, release the
    ''' guard, then re-lay out the joined buttons.
    ''' </summary>
    Private Sub MenuJoinButtons23_Click(sender As Object, e As EventArgs) Handles MenuJoinButtons23.Click
        If AlreadyChangingFlag = False Then
            AlreadyChangingFlag = True

            If MenuJoinButtons23.Checked = False Then
                MenuJoinButtons23.Checked = True

            Else
                MenuJoinButtons23.Checked = False

            End If

            CheckBoxJoinButtons23.Checked = MenuJoinButtons23.Checked

            AlreadyChangingFlag = False

            FixJoinedButtons()

        End If

    End Sub
    ''' <summary>
    ''' Same as the other join toggles, for all three buttons together. Whether this combines with
    ''' the pairwise flags is decided inside FixJoinedButtons.
    ''' </summary>
    Private Sub MenuJoinButtons123_Click(sender As Object, e As EventArgs) Handles MenuJoinButtons123.Click
        If AlreadyChangingFlag = False Then
            AlreadyChangingFlag = True

            If MenuJoinButtons123.Checked = False Then
                MenuJoinButtons123.Checked = True

            Else
                MenuJoinButtons123.Checked = False

            End If

            CheckBoxJoinButtons123.Checked = MenuJoinButtons123.Checked

            AlreadyChangingFlag = False

            FixJoinedButtons()

        End If

    End Sub
    ''' <summary>
    ''' The status strip is visible exactly when the menu item is checked, and the grid is resized
    ''' to take up or give back the strip's space.
    ''' </summary>
    Private Sub MenuShowButtonInformation_CheckedChanged(sender As Object, e As EventArgs) Handles MenuShowButtonInformation.CheckedChanged
        StatusStrip1.Visible = MenuShowButtonInformation.Checked
        ' The size handler is called directly with Nothing for both arguments, so it recalculates
        ' the layout; that handler must not read sender or e.
        DataGridViewROMsList_SizeChanged(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' The four overwrite-confirmation options below follow the same guarded toggle-and-mirror
    ''' pattern. They only record the choice; the prompt is shown elsewhere when a file would be
    ''' overwritten.
    ''' </summary>
    Private Sub MenuAskBeforeOverwritingUnifiedROMFile_Click(sender As Object, e As EventArgs) Handles MenuAskBeforeOverwritingUnifiedROMFile.Click
        If AlreadyChangingFlag = False Then
            AlreadyChangingFlag = True

            If MenuAskBeforeOverwritingUnifiedROMFile.Checked = False Then
                MenuAskBeforeOverwritingUnifiedROMFile.Checked = True

            Else
                MenuAskBeforeOverwritingUnifiedROMFile.Checked = False

            End If

            CheckBoxAskBeforeOverwritingUnifiedROMFile.Checked = MenuAskBeforeOverwritingUnifiedROMFile.Checked

            AlreadyChangingFlag = False

        End If

    End Sub
    ''' <summary>
    ''' Records whether to ask before overwriting ROM files, mirrored to its check box.
    ''' </summary>
    Private Sub MenuAskBeforeOverwritingROMFiles_Click(sender As Object, e As EventArgs) Handles MenuAskBeforeOverwritingROMFiles.Click
        If AlreadyChangingFlag = False Then
            AlreadyChangingFlag = True

            If MenuAskBeforeOverwritingROMFiles.Checked = False Then
                MenuAskBeforeOverwritingROMFiles.Checked = True

            Else
                MenuAskBeforeOverwritingROMFiles.Checked = False

            End If

            CheckBoxAskBeforeOverwritingROMFiles.Checked = MenuAskBeforeOverwritingROMFiles.Checked

            AlreadyChangingFlag = False

        End If

    End Sub
    ''' <summary>
    ''' Records whether to ask before overwriting the ZIP file, mirrored to its check box.
    ''' </summary>
    Private Sub MenuAskBeforeOverwritingZIPFile_Click(sender As Object, e As EventArgs) Handles MenuAskBeforeOverwritingZIPFile.Click
        If AlreadyChangingFlag = False Then
            AlreadyChangingFlag = True

            If MenuAskBeforeOverwritingZIPFile.Checked = False Then
                MenuAskBeforeOverwritingZIPFile.Checked = True

            Else
                MenuAskBeforeOverwritingZIPFile.Checked = False

            End If

            CheckBoxAskBeforeOverwritingZIPFile.Checked = MenuAskBeforeOverwritingZIPFile.Checked

            AlreadyChangingFlag = False

        End If

    End Sub
    ''' <summary>
    ''' Records whether to ask before overwriting file-selections files, mirrored to its check box.
    ''' </summary>
    Private Sub MenuAskBeforeOverwritingFileSelectionsFiles_Click(sender As Object, e As EventArgs) Handles MenuAskBeforeOverwritingFileSelectionsFiles.Click
        If AlreadyChangingFlag = False Then
            AlreadyChangingFlag = True

            If MenuAskBeforeOverwritingFileSelectionsFiles.Checked = False Then
                MenuAskBeforeOverwritingFileSelectionsFiles.Checked = True

            Else
                MenuAskBeforeOverwritingFileSelectionsFiles.Checked = False

            End If

            CheckBoxAskBeforeOverwritingFileSelectionsFiles.Checked = MenuAskBeforeOverwritingFileSelectionsFiles.Checked

            AlreadyChangingFlag = False

        End If

    End Sub

    ''' <summary>
    ''' A disabled button does not raise its own mouse events, so its area is reported to the form
    ''' instead. This handler finds which of four buttons is under the pointer and explains why that
    ''' button is disabled. Each test uses strict comparisons, so a pointer exactly on a button's
    ''' edge counts as outside.
    ''' </summary>
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        Dim MousePositionX As Integer
        Dim MousePositionY As Integer
        Dim RectangleClientMove As Integer
        Dim RectangleClientResize As Integer

        ' Control.MousePosition is in screen coordinates, so the button bounds below are shifted
        ' into screen space before they are compared.
        MousePositionX = Control.MousePosition.X
        MousePositionY = Control.MousePosition.Y

        ' The logo's Left appears once added and once subtracted, so the offset works out to the
        ' client area's screen Left plus 1. For example, with the client area at screen X 200 the
        ' offset is 201; a button with Left 10 and Width 80 then matches for X from 212 to 290.
        RectangleClientMove = PictureBoxTileMixerLogo.Left + Me.RectangleToScreen(Me.ClientRectangle).Left - PictureBoxTileMixerLogo.Left + 1
        ' Vertical offset: the client area's screen Top plus the logo's Top minus the console's
        ' Top. Button Top values are added to it, so the result depends on where the logo and the
        ' console sit relative to each other.
        RectangleClientResize = PictureBoxTileMixerLogo.Top + Me.RectangleToScreen(Me.ClientRectangle).Top - TextBoxConsole.Top

        ' The disabled color is set before any test. If no button matches, the Else branch puts
        ' the normal color back, so the color is correct on every path.
        ControlInformationDisabledButtonColor()

        ' The buttons are tested in order and only the first match is used. If two areas
        ' overlapped, the earlier button's text would win.
        If MousePositionX > ButtonJoinROMFiles.Left + RectangleClientMove And MousePositionX < ButtonJoinROMFiles.Left + RectangleClientMove + ButtonJoinROMFiles.Width _
            And MousePositionY > ButtonJoinROMFiles.Top + RectangleClientResize And MousePositionY < ButtonJoinROMFiles.Top + RectangleClientResize + ButtonJoinROMFiles.Height Then
            ControlInformation.Text = DisabledButtonJoinROMFilesText()

        ElseIf MousePositionX > ButtonSeparateROMFiles.Left + RectangleClientMove And MousePositionX < ButtonSeparateROMFiles.Left + RectangleClientMove + ButtonSeparateROMFiles.Width _
            And MousePositionY > ButtonSeparateROMFiles.Top + RectangleClientResize And MousePositionY < ButtonSeparateROMFiles.Top + RectangleClientResize + ButtonSeparateROMFiles.Height Then
            ControlInformation.Text = DisabledButtonSeparateROMFilesText()

        ElseIf MousePositionX > ButtonAddROMInZIPFile.Left + RectangleClientMove And MousePositionX < ButtonAddROMInZIPFile.Left + RectangleClientMove + ButtonAddROMInZIPFile.Width _
            And MousePositionY > ButtonAddROMInZIPFile.Top + RectangleClientResize And MousePositionY < ButtonAddROMInZIPFile.Top + RectangleClientResize + ButtonAddROMInZIPFile.Height Then
            ControlInformation.Text = DisabledButtonAddROMInZIPFileText()

        ElseIf MousePositionX > ButtonRunExternalCommand.Left + RectangleClientMove And MousePositionX < ButtonRunExternalCommand.Left + RectangleClientMove + ButtonRunExternalCommand.Width _
            And MousePositionY > ButtonRunExternalCommand.Top + RectangleClientResize And MousePositionY < ButtonRunExternalCommand.Top + RectangleClientResize + ButtonRunExternalCommand.Height Then
            ControlInformation.Text = DisabledButtonRunExternalCommandText()

        Else
            ' The pointer is over the bare form, so both the color and the text are reset, in the
            ' same way as the leave handlers.
            ControlInformationNormalColor()
            ControlInformation.Text = ""

        End If

    End Sub
    ''' <summary>
    ''' Shared text for any control that is blocked because an action is running. No return type is
    ''' declared, so the result is an Object that each caller converts to String.
    ''' </summary>
    Private Function DisabledButtonTextForAction()

        ' Language is matched against the exact strings "Greek" and "English". Any other value,
        ' including an empty one, selects the custom-language text.
        If Language = "Greek" Then
            DisabledButtonTextForAction = DisabledButtonBecauseOfActionGreek

        ElseIf Language = "English" Then
            DisabledButtonTextForAction = DisabledButtonBecauseOfActionEnglish

        Else
            DisabledButtonTextForAction = DisabledButtonBecauseOfActionCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' When ActionFlag is above zero, the running-action message takes priority over the button's
    ''' own reason. Example: ActionFlag 2 with Language "Greek" returns
    ''' DisabledButtonBecauseOfActionGreek; ActionFlag 0 returns DisabledButtonJoinROMFilesGreek. A
    ''' zero or negative flag falls through to the language choice.
    ''' </summary>
    Private Function DisabledButtonJoinROMFilesText() As String

        If ActionFlag > 0 Then
            DisabledButtonJoinROMFilesText = DisabledButtonTextForAction()

        ElseIf Language = "Greek" Then
            DisabledButtonJoinROMFilesText = DisabledButtonJoinROMFilesGreek

        ElseIf Language = "English" Then
            DisabledButtonJoinROMFilesText = DisabledButtonJoinROMFilesEnglish

        Else
            DisabledButtonJoinROMFilesText = DisabledButtonJoinROMFilesCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' Same priority as the join text: a running action first, then the separate-specific text in
    ''' the current language.
    ''' </summary>
    Private Function DisabledButtonSeparateROMFilesText() As String

        If ActionFlag > 0 Then
            DisabledButtonSeparateROMFilesText = DisabledButtonTextForAction()

        ElseIf Language = "Greek" Then
            DisabledButtonSeparateROMFilesText = DisabledButtonSeparateROMFilesGreek

        ElseIf Language = "English" Then
            DisabledButtonSeparateROMFilesText = DisabledButtonSeparateROMFilesEnglish

        Else
            DisabledButtonSeparateROMFilesText = DisabledButtonSeparateROMFilesCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' Same priority rule, for adding a ROM to the ZIP file.
    ''' </summary>
    Private Function DisabledButtonAddROMInZIPFileText() As String

        If ActionFlag > 0 Then
            DisabledButtonAddROMInZIPFileText = DisabledButtonTextForAction()

        ElseIf Language = "Greek" Then
            DisabledButtonAddROMInZIPFileText = DisabledButtonAddROMInZIPFileGreek

        ElseIf Language = "English" Then
            DisabledButtonAddROMInZIPFileText = DisabledButtonAddROMInZIPFileEnglish

        Else
            DisabledButtonAddROMInZIPFileText = DisabledButtonAddROMInZIPFileCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' Same priority rule, for the external-command button.
    ''' </summary>
    Private Function DisabledButtonRunExternalCommandText() As String

        If ActionFlag > 0 Then
            DisabledButtonRunExternalCommandText = DisabledButtonTextForAction()

        ElseIf Language = "Greek" Then
            DisabledButtonRunExternalCommandText = DisabledButtonRunExternalCommandGreek

        ElseIf Language = "English" Then
            DisabledButtonRunExternalCommandText = DisabledButtonRunExternalCommandEnglish

        Else
            DisabledButtonRunExternalCommandText = DisabledButtonRunExternalCommandCustomLanguage

        End If

    End Function

    '''''' Ο Πίνακας των τίτλων παιχνιδιών '''''
    Private Function DisabledCheckBoxProtectROMsListText() As String

        ' The ROM-list protect check box also gives priority to the running-action message;
        ' otherwise it uses its own text in the current language.
        If ActionFlag > 0 Then
            DisabledCheckBoxProtectROMsListText = DisabledButtonTextForAction()

        ElseIf Language = "Greek" Then
            DisabledCheckBoxProtectROMsListText = DisabledCheckBoxProtectROMsListGreek

        ElseIf Language = "English" Then
            DisabledCheckBoxProtectROMsListText = DisabledCheckBoxProtectROMsListEnglish

        Else
            DisabledCheckBoxProtectROMsListText = DisabledCheckBoxProtectROMsListCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' Action first, then the selection-specific text, chosen with the same three-way language
    ''' test.
    ''' </summary>
    Private Function DisabledButtonSelectROMFilesText() As String

        If ActionFlag > 0 Then
            DisabledButtonSelectROMFilesText = DisabledButtonTextForAction()

        ElseIf Language = "Greek" Then
            DisabledButtonSelectROMFilesText = DisabledButtonSelectROMFilesGreek

        ElseIf Language = "English" Then
            DisabledButtonSelectROMFilesText = DisabledButtonSelectROMFilesEnglish

        Else
            DisabledButtonSelectROMFilesText = DisabledButtonSelectROMFilesCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' Clearing the list shows the action message while ActionFlag is positive, and otherwise its
    ''' own reason.
    ''' </summary>
    Private Function DisabledButtonClearROMsListText() As String

        If ActionFlag > 0 Then
            DisabledButtonClearROMsListText = DisabledButtonTextForAction()

        ElseIf Language = "Greek" Then
            DisabledButtonClearROMsListText = DisabledButtonClearROMsListGreek

        ElseIf Language = "English" Then
            DisabledButtonClearROMsListText = DisabledButtonClearROMsListEnglish

        Else
            DisabledButtonClearROMsListText = DisabledButtonClearROMsListCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' The ROM-list undo text follows the same action-first rule.
    ''' </summary>
    Private Function DisabledButtonROMsListUndoText() As String

        If ActionFlag > 0 Then
            DisabledButtonROMsListUndoText = DisabledButtonTextForAction()

        ElseIf Language = "Greek" Then
            DisabledButtonROMsListUndoText = DisabledButtonROMsListUndoGreek

        ElseIf Language = "English" Then
            DisabledButtonROMsListUndoText = DisabledButtonROMsListUndoEnglish

        Else
            DisabledButtonROMsListUndoText = DisabledButtonROMsListUndoCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' The ROM-list redo text follows the same action-first rule.
    ''' </summary>
    Private Function DisabledButtonROMsListRedoText() As String

        If ActionFlag > 0 Then
            DisabledButtonROMsListRedoText = DisabledButtonTextForAction()

        ElseIf Language = "Greek" Then
            DisabledButtonROMsListRedoText = DisabledButtonROMsListRedoGreek

        ElseIf Language = "English" Then
            DisabledButtonROMsListRedoText = DisabledButtonROMsListRedoEnglish

        Else
            DisabledButtonROMsListRedoText = DisabledButtonROMsListRedoCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' This text does not check ActionFlag, so the explorer button always gives its own reason,
    ''' even while an action is running.
    ''' </summary>
    Private Function DisabledButtonROMsListExplorerText() As String

        If Language = "Greek" Then
            DisabledButtonROMsListExplorerText = DisabledButtonROMsListExplorerGreek

        ElseIf Language = "English" Then
            DisabledButtonROMsListExplorerText = DisabledButtonROMsListExplorerEnglish

        Else
            DisabledButtonROMsListExplorerText = DisabledButtonROMsListExplorerCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' Also ignores ActionFlag: only the language decides which text is returned.
    ''' </summary>
    Private Function DisabledButtonROMsListCMDText() As String

        If Language = "Greek" Then
            DisabledButtonROMsListCMDText = DisabledButtonROMsListCMDGreek

        ElseIf Language = "English" Then
            DisabledButtonROMsListCMDText = DisabledButtonROMsListCMDEnglish

        Else
            DisabledButtonROMsListCMDText = DisabledButtonROMsListCMDCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' Also ignores ActionFlag, so changing the list's back color is never explained as blocked by
    ''' a running action.
    ''' </summary>
    Private Function DisabledButtonROMsListBackColorText() As String

        If Language = "Greek" Then
            DisabledButtonROMsListBackColorText = DisabledButtonROMsListBackColorGreek

        ElseIf Language = "English" Then
            DisabledButtonROMsListBackColorText = DisabledButtonROMsListBackColorEnglish

        Else
            DisabledButtonROMsListBackColorText = DisabledButtonROMsListBackColorCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' Also ignores ActionFlag, like the back color text.
    ''' </summary>
    Private Function DisabledButtonROMsListFontColorText() As String

        If Language = "Greek" Then
            DisabledButtonROMsListFontColorText = DisabledButtonROMsListFontColorGreek

        ElseIf Language = "English" Then
            DisabledButtonROMsListFontColorText = DisabledButtonROMsListFontColorEnglish

        Else
            DisabledButtonROMsListFontColorText = DisabledButtonROMsListFontColorCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' Row deletion changes the list, so the action-first rule applies again.
    ''' </summary>
    Private Function DisabledButtonROMsListDeleteRowText() As String

        If ActionFlag > 0 Then
            DisabledButtonROMsListDeleteRowText = DisabledButtonTextForAction()

        ElseIf Language = "Greek" Then
            DisabledButtonROMsListDeleteRowText = DisabledButtonROMsListDeleteRowGreek

        ElseIf Language = "English" Then
            DisabledButtonROMsListDeleteRowText = DisabledButtonROMsListDeleteRowEnglish

        Else
            DisabledButtonROMsListDeleteRowText = DisabledButtonROMsListDeleteRowCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' Switching rows uses the action-first rule as well.
    ''' </summary>
    Private Function DisabledButtonROMsListSwitchRowsText() As String

        If ActionFlag > 0 Then
            DisabledButtonROMsListSwitchRowsText = DisabledButtonTextForAction()

        ElseIf Language = "Greek" Then
            DisabledButtonROMsListSwitchRowsText = DisabledButtonROMsListSwitchRowsGreek

        ElseIf Language = "English" Then
            DisabledButtonROMsListSwitchRowsText = DisabledButtonROMsListSwitchRowsEnglish

        Else
            DisabledButtonROMsListSwitchRowsText = DisabledButtonROMsListSwitchRowsCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' Moving rows up uses the action-first rule.
    ''' </summary>
    Private Function DisabledButtonROMsListMoveRowsUpText() As String

        If ActionFlag > 0 Then
            DisabledButtonROMsListMoveRowsUpText = DisabledButtonTextForAction()

        ElseIf Language = "Greek" Then
            DisabledButtonROMsListMoveRowsUpText = DisabledButtonROMsListMoveRowsUpGreek

        ElseIf Language = "English" Then
            DisabledButtonROMsListMoveRowsUpText = DisabledButtonROMsListMoveRowsUpEnglish

        Else
            DisabledButtonROMsListMoveRowsUpText = DisabledButtonROMsListMoveRowsUpCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' Moving rows down uses the action-first rule.
    ''' </summary>
    Private Function DisabledButtonROMsListMoveRowsDownText() As String

        If ActionFlag > 0 Then
            DisabledButtonROMsListMoveRowsDownText = DisabledButtonTextForAction()

        ElseIf Language = "Greek" Then
            DisabledButtonROMsListMoveRowsDownText = DisabledButtonROMsListMoveRowsDownGreek

        ElseIf Language = "English" Then
            DisabledButtonROMsListMoveRowsDownText = DisabledButtonROMsListMoveRowsDownEnglish

        Else
            DisabledButtonROMsListMoveRowsDownText = DisabledButtonROMsListMoveRowsDownCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' The grid check box text ignores ActionFlag and depends only on Language.
    ''' </summary>
    Private Function DisabledCheckBoxROMsListGridText() As String

        If Language = "Greek" Then
            DisabledCheckBoxROMsListGridText = DisabledCheckBoxROMsListGridGreek

        ElseIf Language = "English" Then
            DisabledCheckBoxROMsListGridText = DisabledCheckBoxROMsListGridEnglish

        Else
            DisabledCheckBoxROMsListGridText = DisabledCheckBoxROMsListGridCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' The unified-ROM lock check box uses the action-first rule.
    ''' </summary>
    Private Function DisabledCheckBoxUnifiedROMLockText() As String

        If ActionFlag > 0 Then
            DisabledCheckBoxUnifiedROMLockText = DisabledButtonTextForAction()

        ElseIf Language = "Greek" Then
            DisabledCheckBoxUnifiedROMLockText = DisabledCheckBoxUnifiedROMLockGreek

        ElseIf Language = "English" Then
            DisabledCheckBoxUnifiedROMLockText = DisabledCheckBoxUnifiedROMLockEnglish

        Else
            DisabledCheckBoxUnifiedROMLockText = DisabledCheckBoxUnifiedROMLockCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' Selecting the unified ROM uses the action-first rule.
    ''' </summary>
    Private Function DisabledButtonUnifiedROMSelectText() As String

        If ActionFlag > 0 Then
            DisabledButtonUnifiedROMSelectText = DisabledButtonTextForAction()

        ElseIf Language = "Greek" Then
            DisabledButtonUnifiedROMSelectText = DisabledButtonUnifiedROMSelectGreek

        ElseIf Language = "English" Then
            DisabledButtonUnifiedROMSelectText = DisabledButtonUnifiedROMSelectEnglish

        Else
            DisabledButtonUnifiedROMSelectText = DisabledButtonUnifiedROMSelectCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' Clearing the unified ROM uses the action-first rule.
    ''' </summary>
    Private Function DisabledButtonUnifiedROMClearText() As String

        If ActionFlag > 0 Then
            DisabledButtonUnifiedROMClearText = DisabledButtonTextForAction()

        ElseIf Language = "Greek" Then
            DisabledButtonUnifiedROMClearText = DisabledButtonUnifiedROMClearGreek

        ElseIf Language = "English" Then
            DisabledButtonUnifiedROMClearText = DisabledButtonUnifiedROMClearEnglish

        Else
            DisabledButtonUnifiedROMClearText = DisabledButtonUnifiedROMClearCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' Unified-ROM undo uses the action-first rule.
    ''' </summary>
    Private Function DisabledButtonUnifiedROMUndoText() As String

        If ActionFlag > 0 Then
            DisabledButtonUnifiedROMUndoText = DisabledButtonTextForAction()

        ElseIf Language = "Greek" Then
            DisabledButtonUnifiedROMUndoText = DisabledButtonUnifiedROMUndoGreek

        ElseIf Language = "English" Then
            DisabledButtonUnifiedROMUndoText = DisabledButtonUnifiedROMUndoEnglish

        Else
            DisabledButtonUnifiedROMUndoText = DisabledButtonUnifiedROMUndoCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' Unified-ROM redo uses the action-first rule.
    ''' </summary>
    Private Function DisabledButtonUnifiedROMRedoText() As String

        If ActionFlag > 0 Then
            DisabledButtonUnifiedROMRedoText = DisabledButtonTextForAction()

        ElseIf Language = "Greek" Then
            DisabledButtonUnifiedROMRedoText = DisabledButtonUnifiedROMRedoGreek

        ElseIf Language = "English" Then
            DisabledButtonUnifiedROMRedoText = DisabledButtonUnifiedROMRedoEnglish

        Else
            DisabledButtonUnifiedROMRedoText = DisabledButtonUnifiedROMRedoCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' The unified-ROM explorer text ignores ActionFlag, like the ROM-list explorer text.
    ''' </summary>
    Private Function DisabledButtonUnifiedROMExplorerText() As String

        If Language = "Greek" Then
            DisabledButtonUnifiedROMExplorerText = DisabledButtonUnifiedROMExplorerGreek

        ElseIf Language = "English" Then
            DisabledButtonUnifiedROMExplorerText = DisabledButtonUnifiedROMExplorerEnglish

        Else
            DisabledButtonUnifiedROMExplorerText = DisabledButtonUnifiedROMExplorerCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' The unified-ROM command text ignores ActionFlag and depends only on Language.
    ''' </summary>
    Private Function DisabledButtonUnifiedROMCMDText() As String

        If Language = "Greek" Then
            DisabledButtonUnifiedROMCMDText = DisabledButtonUnifiedROMCMDGreek

        ElseIf Language = "English" Then
            DisabledButtonUnifiedROMCMDText = DisabledButtonUnifiedROMCMDEnglish

        Else
            DisabledButtonUnifiedROMCMDText = DisabledButtonUnifiedROMCMDCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' The unified-ROM back color text ignores ActionFlag.
    ''' </summary>
    Private Function DisabledButtonUnifiedROMBackColorText() As String

        If Language = "Greek" Then
            DisabledButtonUnifiedROMBackColorText = DisabledButtonUnifiedROMBackColorGreek

        ElseIf Language = "English" Then
            DisabledButtonUnifiedROMBackColorText = DisabledButtonUnifiedROMBackColorEnglish

        Else
            DisabledButtonUnifiedROMBackColorText = DisabledButtonUnifiedROMBackColorCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' The unified-ROM font color text ignores ActionFlag.
    ''' </summary>
    Private Function DisabledButtonUnifiedROMFontColorText() As String

        If Language = "Greek" Then
            DisabledButtonUnifiedROMFontColorText = DisabledButtonUnifiedROMFontColorGreek

        ElseIf Language = "English" Then
            DisabledButtonUnifiedROMFontColorText = DisabledButtonUnifiedROMFontColorEnglish

        Else
            DisabledButtonUnifiedROMFontColorText = DisabledButtonUnifiedROMFontColorCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' The ZIP lock check box uses the action-first rule, like the unified-ROM lock.
    ''' </summary>
    Private Function DisabledCheckBoxZIPFileLockText() As String

        If ActionFlag > 0 Then
            DisabledCheckBoxZIPFileLockText = DisabledButtonTextForAction()

        ElseIf Language = "Greek" Then
            DisabledCheckBoxZIPFileLockText = DisabledCheckBoxZIPFileLockGreek

        ElseIf Language = "English" Then
            DisabledCheckBoxZIPFileLockText = DisabledCheckBoxZIPFileLockEnglish

        Else
            DisabledCheckBoxZIPFileLockText = DisabledCheckBoxZIPFileLockCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' Selecting the ZIP file uses the action-first rule.
    ''' </summary>
    Private Function DisabledButtonZIPFileSelectText() As String

        If ActionFlag > 0 Then
            DisabledButtonZIPFileSelectText = DisabledButtonTextForAction()

        ElseIf Language = "Greek" Then
            DisabledButtonZIPFileSelectText = DisabledButtonZIPFileSelectGreek

        ElseIf Language = "English" Then
            DisabledButtonZIPFileSelectText = DisabledButtonZIPFileSelectEnglish

        Else
            DisabledButtonZIPFileSelectText = DisabledButtonZIPFileSelectCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' Clearing the ZIP file uses the action-first rule.
    ''' </summary>
    Private Function DisabledButtonZIPFileClearText() As String

        If ActionFlag > 0 Then
            DisabledButtonZIPFileClearText = DisabledButtonTextForAction()

        ElseIf Language = "Greek" Then
            DisabledButtonZIPFileClearText = DisabledButtonZIPFileClearGreek

        ElseIf Language = "English" Then
            DisabledButtonZIPFileClearText = DisabledButtonZIPFileClearEnglish

        Else
            DisabledButtonZIPFileClearText = DisabledButtonZIPFileClearCustomLanguage

        End If

    End Function
    ''' <summary>
    ''' ZIP undo uses the action-first rule: while ActionFlag is above zero the shared action
    ''' message wins over the undo text for any language.
    ''' </summary>
    Private Function DisabledButtonZIPFileUndoText() As String

        If ActionFlag > 0 Then
            DisabledButtonZIPFileUndoText = DisabledButtonTextForAction()

        ElseIf Language = "Greek" Then
            DisabledButtonZIPFileUndoText = DisabledButtonZIPFileUndoGreek

        ElseIf Language = "English" Then
            DisabledButtonZIPFileUndoText = DisabledButtonZIPFileUndoEnglish

        Else
            DisabledButtonZIPFileUndoText = DisabledButtonZIPFileUndoCustomLanguage

        End If

    End Function

End Class
