Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Options tab"

#Region "Messages and info tips"

    ''' <summary>
    ''' Each MouseMove handler resets the colour first because a group box handler may have left the
    ''' disabled colour in place. The help text comes from the control's Tag, converted implicitly
    ''' from Object, and a Tag left as Nothing shows an empty area. MouseMove fires repeatedly while
    ''' the pointer moves, so the text is rewritten on every move.
    ''' </summary>
    Private Sub CheckBoxShowTipsAndTricksAtStartup_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBoxShowTipsAndTricksAtStartup.MouseMove
        ' This handler reads CheckBoxShowTipsAndTricksAtStartup by name and never looks at sender,
        ' so adding another control to its Handles clause would still show this check box's Tag
        ' rather than the new control's.
        ControlInformationNormalColor()
        ' A String Tag is shown as it is, and a number or other primitive Tag is turned into its
        ' text form by the implicit Object-to-String conversion. A Tag of a type that conversion
        ' cannot handle raises InvalidCastException inside this event handler.
        ControlInformation.Text = CheckBoxShowTipsAndTricksAtStartup.Tag
    End Sub
    ''' <summary>
    ''' Clearing on leave stops one control's text from staying on screen after the pointer has
    ''' moved to empty space or to a control without these handlers.
    ''' </summary>
    Private Sub CheckBoxShowTipsAndTricksAtStartup_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxShowTipsAndTricksAtStartup.MouseLeave
        ControlInformation.Text = ""
    End Sub
    ''' <summary>
    ''' The label beside a check box has its own handler and its own Tag, so hovering either one
    ''' shows help. The two texts are separate values and need not match.
    ''' </summary>
    Private Sub LabelShowTipsAndTricksAtStartup_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelShowTipsAndTricksAtStartup.MouseMove
        ' The label and the check box call the same colour method before writing, so moving
        ' between the two keeps the normal colour even though each writes a different Tag.
        ControlInformationNormalColor()
        ' If this label's Tag is Nothing while the check box's Tag is set, hovering the label
        ' shows an empty area in the normal colour, while hovering the box shows text.
        ControlInformation.Text = LabelShowTipsAndTricksAtStartup.Tag
    End Sub
    ''' <summary>
    ''' Neither leave handler checks where the pointer went, so the next control's MouseMove must
    ''' supply any new text; until then the area stays empty.
    ''' </summary>
    Private Sub LabelShowTipsAndTricksAtStartup_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelShowTipsAndTricksAtStartup.MouseLeave
        ControlInformation.Text = ""
    End Sub


    ''' <summary>
    ''' This option and the three overwrite options below follow the startup option's pattern: one
    ''' MouseMove and one MouseLeave per control, each naming its own control. None of these
    ''' controls is tested in either group box hit test, so while one of them is disabled, no
    ''' handler here writes its help text.
    ''' </summary>
    Private Sub CheckBoxAskBeforeOverwritingROMFiles_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBoxAskBeforeOverwritingROMFiles.MouseMove
        ' The colour method runs on every move, not just the first. MouseMove gives no separate
        ' signal of entry, and the handler keeps no state about whether the colour is already
        ' right.
        ControlInformationNormalColor()
        ' Assigning Text replaces the whole content, so no text from an earlier control remains
        ' here even if that control's leave handler did not run.
        ControlInformation.Text = CheckBoxAskBeforeOverwritingROMFiles.Tag
    End Sub
    Private Sub CheckBoxAskBeforeOverwritingROMFiles_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxAskBeforeOverwritingROMFiles.MouseLeave
        ' ControlInformation is shared by every handler in this file. Whichever handler ran last
        ' owns its text, so the area shows at most one control's help at a time.
        ControlInformation.Text = ""
    End Sub
    Private Sub LabelAskBeforeOverwritingROMFiles_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelAskBeforeOverwritingROMFiles.MouseMove
        ControlInformationNormalColor()
        ' Tag is read at hover time, not cached, so a Tag changed while the program runs shows on
        ' the next MouseMove with no further code.
        ControlInformation.Text = LabelAskBeforeOverwritingROMFiles.Tag
    End Sub
    Private Sub LabelAskBeforeOverwritingROMFiles_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelAskBeforeOverwritingROMFiles.MouseLeave
        ControlInformation.Text = ""
    End Sub

    ''' <summary>
    ''' This check box is not among the controls tested by GroupBoxUnifiedROM_MouseMove. Whenever
    ''' these two handlers run, the text comes from the Tag and the colour is the normal one.
    ''' </summary>
    Private Sub CheckBoxAskBeforeOverwritingUnifiedROMFile_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBoxAskBeforeOverwritingUnifiedROMFile.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = CheckBoxAskBeforeOverwritingUnifiedROMFile.Tag
    End Sub
    ''' <summary>
    ''' Leave handlers take plain EventArgs and use no position, so they act the same wherever the
    ''' pointer went.
    ''' </summary>
    Private Sub CheckBoxAskBeforeOverwritingUnifiedROMFile_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxAskBeforeOverwritingUnifiedROMFile.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub LabelAskBeforeOverwritingUnifiedROMFile_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelAskBeforeOverwritingUnifiedROMFile.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = LabelAskBeforeOverwritingUnifiedROMFile.Tag
    End Sub
    Private Sub LabelAskBeforeOverwritingUnifiedROMFile_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelAskBeforeOverwritingUnifiedROMFile.MouseLeave
        ControlInformation.Text = ""
    End Sub

    ''' <summary>
    ''' The ZIP overwrite option has the same four handlers as the other overwrite options, with its
    ''' own check box Tag and label Tag.
    ''' </summary>
    Private Sub CheckBoxAskBeforeOverwritingZIPFile_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBoxAskBeforeOverwritingZIPFile.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = CheckBoxAskBeforeOverwritingZIPFile.Tag
    End Sub
    Private Sub CheckBoxAskBeforeOverwritingZIPFile_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxAskBeforeOverwritingZIPFile.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub LabelAskBeforeOverwritingZIPFile_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelAskBeforeOverwritingZIPFile.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = LabelAskBeforeOverwritingZIPFile.Tag
    End Sub
    Private Sub LabelAskBeforeOverwritingZIPFile_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelAskBeforeOverwritingZIPFile.MouseLeave
        ControlInformation.Text = ""
    End Sub

    ''' <summary>
    ''' The file-selections overwrite option is the last of the four overwrite options; like the
    ''' others, it never uses the disabled-text lookup.
    ''' </summary>
    Private Sub CheckBoxAskBeforeOverwritingFileSelectionsFiles_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBoxAskBeforeOverwritingFileSelectionsFiles.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = CheckBoxAskBeforeOverwritingFileSelectionsFiles.Tag
    End Sub
    Private Sub CheckBoxAskBeforeOverwritingFileSelectionsFiles_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxAskBeforeOverwritingFileSelectionsFiles.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub LabelAskBeforeOverwritingFileSelectionsFiles_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelAskBeforeOverwritingFileSelectionsFiles.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = LabelAskBeforeOverwritingFileSelectionsFiles.Tag
    End Sub
    Private Sub LabelAskBeforeOverwritingFileSelectionsFiles_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelAskBeforeOverwritingFileSelectionsFiles.MouseLeave
        ControlInformation.Text = ""
    End Sub

    ''' <summary>
    ''' The three join options are separate check boxes, each with a label, and each of the six
    ''' controls shows its own Tag.
    ''' </summary>
    Private Sub CheckBoxJoinButtons12_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBoxJoinButtons12.MouseMove
        ' The text depends only on Tag and never on Checked, so ticking or clearing one join
        ' option leaves the help shown for it unchanged.
        ControlInformationNormalColor()
        ControlInformation.Text = CheckBoxJoinButtons12.Tag
    End Sub
    Private Sub CheckBoxJoinButtons12_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxJoinButtons12.MouseLeave
        ControlInformation.Text = ""
    End Sub
    ''' <summary>
    ''' The label's handler names LabelJoinButtons12 directly, so its text is independent of the
    ''' check box's even though both describe the same option.
    ''' </summary>
    Private Sub LabelJoinButtons12_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelJoinButtons12.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = LabelJoinButtons12.Tag
    End Sub
    Private Sub LabelJoinButtons12_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelJoinButtons12.MouseLeave
        ControlInformation.Text = ""
    End Sub

    ''' <summary>
    ''' JoinButtons23 and JoinButtons12 are independent controls, and the handlers neither combine
    ''' nor compare their Tags.
    ''' </summary>
    Private Sub CheckBoxJoinButtons23_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBoxJoinButtons23.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = CheckBoxJoinButtons23.Tag
    End Sub
    Private Sub CheckBoxJoinButtons23_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxJoinButtons23.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub LabelJoinButtons23_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelJoinButtons23.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = LabelJoinButtons23.Tag

    End Sub
    Private Sub LabelJoinButtons23_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelJoinButtons23.MouseLeave
        ControlInformation.Text = ""
    End Sub

    ''' <summary>
    ''' Each of the six join handlers names its own control, so another join option would need its
    ''' own check box pair and label pair of handlers; no shared handler picks it up.
    ''' </summary>
    Private Sub CheckBoxJoinButtons123_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBoxJoinButtons123.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = CheckBoxJoinButtons123.Tag
    End Sub
    Private Sub CheckBoxJoinButtons123_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxJoinButtons123.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub LabelJoinButtons123_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelJoinButtons123.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = LabelJoinButtons123.Tag
    End Sub
    Private Sub LabelJoinButtons123_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelJoinButtons123.MouseLeave
        ControlInformation.Text = ""
    End Sub

    ''' <summary>
    ''' Disabled controls raise no mouse events of their own, so while the pointer is over a
    ''' disabled child this MouseMove arrives on the group box instead. This handler works out which
    ''' child lies under the pointer by comparing bounds, then shows that child's disabled-state
    ''' text. An enabled child receives its own MouseMove, so this handler only runs over disabled
    ''' children or over empty parts of the group box.
    ''' </summary>
    Private Sub GroupBoxROMFiles_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBoxROMFiles.MouseMove
        ' MousePosition is in screen coordinates, unlike e.Location, which is relative to the
        ' group box. Every bound below is therefore moved into screen coordinates before
        ' comparing.
        Dim Cursor_X_Screen_Coordinates As Integer = MousePosition.X
        Dim Cursor_Y_Screen_Coordinates As Integer = MousePosition.Y
        ' The screen X of the group box is its Left plus the screen X of the form's client origin.
        ' No other container offsets are added, so the sum matches the real screen position only
        ' while the group box sits directly on the form. Example: a client origin at screen X 200
        ' and a group box Left of 10 give an offset of 210.
        Dim GroupBoxROMFiles_X_Screen_Offset As Integer = GroupBoxROMFiles.Left + Me.RectangleToScreen(Me.ClientRectangle).Left
        ' This is the same as the X offset, using Top and the screen Y of the client origin.
        Dim GroupBoxROMFiles_Y_Screen_Offset As Integer = GroupBoxROMFiles.Top + Me.RectangleToScreen(Me.ClientRectangle).Top

        ' The disabled colour is set before the tests so that any branch that exits early keeps
        ' it. Only the no-match path below puts the normal colour back.
        ControlInformationDisabledButtonColor()
        ' Each test uses strict comparisons, so a pointer exactly on a child's left, top, right or
        ' bottom edge counts as outside it. Example: with an offset of 210, a child at Left 20
        ' with Width 75 matches only when 230 < X < 305. Branches are tried in order and the first
        ' match wins, so where two children overlap, the one tested earlier supplies the text.
        ' Enabled is never read here; the code relies on enabled children taking their own events.
        If Cursor_X_Screen_Coordinates > GroupBoxROMFiles_X_Screen_Offset + CheckBoxProtectROMsList.Left And Cursor_X_Screen_Coordinates < GroupBoxROMFiles_X_Screen_Offset + CheckBoxProtectROMsList.Left + CheckBoxProtectROMsList.Width And Cursor_Y_Screen_Coordinates > GroupBoxROMFiles_Y_Screen_Offset + CheckBoxProtectROMsList.Top And Cursor_Y_Screen_Coordinates < GroupBoxROMFiles_Y_Screen_Offset + CheckBoxProtectROMsList.Top + CheckBoxProtectROMsList.Height Then
            ' The disabled message comes from a call, not from the check box's Tag, so the enabled
            ' and disabled help for this control can differ. Text set here is shown in the
            ' disabled colour applied before the If.
            ControlInformation.Text = DisabledCheckBoxProtectROMsListText()
            ' Exit Sub stops the no-match reset at the end from overwriting the text and colour
            ' just set.
            Exit Sub
        ElseIf Cursor_X_Screen_Coordinates > GroupBoxROMFiles_X_Screen_Offset + ButtonSelectROMFiles.Left And Cursor_X_Screen_Coordinates < GroupBoxROMFiles_X_Screen_Offset + ButtonSelectROMFiles.Left + ButtonSelectROMFiles.Width And Cursor_Y_Screen_Coordinates > GroupBoxROMFiles_Y_Screen_Offset + ButtonSelectROMFiles.Top And Cursor_Y_Screen_Coordinates < GroupBoxROMFiles_Y_Screen_Offset + ButtonSelectROMFiles.Top + ButtonSelectROMFiles.Height Then
            ' Worked Y example for this test: with a Y offset of 150, a button at Top 40 with
            ' Height 23 matches only when 190 < Y < 213. Y = 213, its bottom edge, falls through
            ' to the next branch.
            ControlInformation.Text = DisabledButtonSelectROMFilesText()
            Exit Sub
        ElseIf Cursor_X_Screen_Coordinates > GroupBoxROMFiles_X_Screen_Offset + ButtonClearROMsList.Left And Cursor_X_Screen_Coordinates < GroupBoxROMFiles_X_Screen_Offset + ButtonClearROMsList.Left + ButtonClearROMsList.Width And Cursor_Y_Screen_Coordinates > GroupBoxROMFiles_Y_Screen_Offset + ButtonClearROMsList.Top And Cursor_Y_Screen_Coordinates < GroupBoxROMFiles_Y_Screen_Offset + ButtonClearROMsList.Top + ButtonClearROMsList.Height Then
            ' VB's And, unlike AndAlso, evaluates all four comparisons in a branch even after one
            ' is False. The comparisons only read size and position properties, so the outcome
            ' matches a short-circuit test and only the amount of work differs.
            ControlInformation.Text = DisabledButtonClearROMsListText()
            Exit Sub
        ElseIf Cursor_X_Screen_Coordinates > GroupBoxROMFiles_X_Screen_Offset + ButtonROMsListUndo.Left And Cursor_X_Screen_Coordinates < GroupBoxROMFiles_X_Screen_Offset + ButtonROMsListUndo.Left + ButtonROMsListUndo.Width And Cursor_Y_Screen_Coordinates > GroupBoxROMFiles_Y_Screen_Offset + ButtonROMsListUndo.Top And Cursor_Y_Screen_Coordinates < GroupBoxROMFiles_Y_Screen_Offset + ButtonROMsListUndo.Top + ButtonROMsListUndo.Height Then
            ' Take an Undo button at Left 100 with Width 30 and a Redo button at Left 130, so the
            ' two share an edge coordinate. X = offset + 130 then fails both strict tests and,
            ' unless a later child matches, ends in the no-match reset.
            ControlInformation.Text = DisabledButtonROMsListUndoText()
            Exit Sub
        ElseIf Cursor_X_Screen_Coordinates > GroupBoxROMFiles_X_Screen_Offset + ButtonROMsListRedo.Left And Cursor_X_Screen_Coordinates < GroupBoxROMFiles_X_Screen_Offset + ButtonROMsListRedo.Left + ButtonROMsListRedo.Width And Cursor_Y_Screen_Coordinates > GroupBoxROMFiles_Y_Screen_Offset + ButtonROMsListRedo.Top And Cursor_Y_Screen_Coordinates < GroupBoxROMFiles_Y_Screen_Offset + ButtonROMsListRedo.Top + ButtonROMsListRedo.Height Then
            ' Redo is tested only after Undo, so where the two rectangles overlap, the overlap
            ' shows Undo's disabled text.
            ControlInformation.Text = DisabledButtonROMsListRedoText()
            Exit Sub
        ElseIf Cursor_X_Screen_Coordinates > GroupBoxROMFiles_X_Screen_Offset + ButtonROMsListExplorer.Left And Cursor_X_Screen_Coordinates < GroupBoxROMFiles_X_Screen_Offset + ButtonROMsListExplorer.Left + ButtonROMsListExplorer.Width And Cursor_Y_Screen_Coordinates > GroupBoxROMFiles_Y_Screen_Offset + ButtonROMsListExplorer.Top And Cursor_Y_Screen_Coordinates < GroupBoxROMFiles_Y_Screen_Offset + ButtonROMsListExplorer.Top + ButtonROMsListExplorer.Height Then
            ' Each branch reads the child's current Left, Top, Width and Height. Moving or
            ' resizing a child at run time therefore moves its hit area with it, and there is no
            ' stored rectangle to update.
            ControlInformation.Text = DisabledButtonROMsListExplorerText()
            Exit Sub
        ElseIf Cursor_X_Screen_Coordinates > GroupBoxROMFiles_X_Screen_Offset + ButtonROMsListCMD.Left And Cursor_X_Screen_Coordinates < GroupBoxROMFiles_X_Screen_Offset + ButtonROMsListCMD.Left + ButtonROMsListCMD.Width And Cursor_Y_Screen_Coordinates > GroupBoxROMFiles_Y_Screen_Offset + ButtonROMsListCMD.Top And Cursor_Y_Screen_Coordinates < GroupBoxROMFiles_Y_Screen_Offset + ButtonROMsListCMD.Top + ButtonROMsListCMD.Height Then
            ' Visible is never read in these tests, so a hidden child still matches by its bounds
            ' and produces its disabled text if the pointer is over that area.
            ControlInformation.Text = DisabledButtonROMsListCMDText()
            Exit Sub
        ElseIf Cursor_X_Screen_Coordinates > GroupBoxROMFiles_X_Screen_Offset + ButtonROMsListBackColor.Left And Cursor_X_Screen_Coordinates < GroupBoxROMFiles_X_Screen_Offset + ButtonROMsListBackColor.Left + ButtonROMsListBackColor.Width And Cursor_Y_Screen_Coordinates > GroupBoxROMFiles_Y_Screen_Offset + ButtonROMsListBackColor.Top And Cursor_Y_Screen_Coordinates < GroupBoxROMFiles_Y_Screen_Offset + ButtonROMsListBackColor.Top + ButtonROMsListBackColor.Height Then
            ' The back colour and font colour buttons each have their own disabled-text call, so
            ' they can be described separately even when both are disabled at once.
            ControlInformation.Text = DisabledButtonROMsListBackColorText()
            Exit Sub
        ElseIf Cursor_X_Screen_Coordinates > GroupBoxROMFiles_X_Screen_Offset + ButtonROMsListFontColor.Left And Cursor_X_Screen_Coordinates < GroupBoxROMFiles_X_Screen_Offset + ButtonROMsListFontColor.Left + ButtonROMsListFontColor.Width And Cursor_Y_Screen_Coordinates > GroupBoxROMFiles_Y_Screen_Offset + ButtonROMsListFontColor.Top And Cursor_Y_Screen_Coordinates < GroupBoxROMFiles_Y_Screen_Offset + ButtonROMsListFontColor.Top + ButtonROMsListFontColor.Height Then
            ' If the pointer crosses from this child's area straight into another disabled child's
            ' area, the group box keeps receiving MouseMove and no MouseLeave is raised. The next
            ' move simply replaces the text.
            ControlInformation.Text = DisabledButtonROMsListFontColorText()
            Exit Sub
        ElseIf Cursor_X_Screen_Coordinates > GroupBoxROMFiles_X_Screen_Offset + ButtonROMsListDeleteRow.Left And Cursor_X_Screen_Coordinates < GroupBoxROMFiles_X_Screen_Offset + ButtonROMsListDeleteRow.Left + ButtonROMsListDeleteRow.Width And Cursor_Y_Screen_Coordinates > GroupBoxROMFiles_Y_Screen_Offset + ButtonROMsListDeleteRow.Top And Cursor_Y_Screen_Coordinates < GroupBoxROMFiles_Y_Screen_Offset + ButtonROMsListDeleteRow.Top + ButtonROMsListDeleteRow.Height Then
            ' The four row buttons tested from here down belong only to this hit test;
            ' GroupBoxUnifiedROM_MouseMove has no branches for them.
            ControlInformation.Text = DisabledButtonROMsListDeleteRowText()
            Exit Sub
        ElseIf Cursor_X_Screen_Coordinates > GroupBoxROMFiles_X_Screen_Offset + ButtonROMsListSwitchRows.Left And Cursor_X_Screen_Coordinates < GroupBoxROMFiles_X_Screen_Offset + ButtonROMsListSwitchRows.Left + ButtonROMsListSwitchRows.Width And Cursor_Y_Screen_Coordinates > GroupBoxROMFiles_Y_Screen_Offset + ButtonROMsListSwitchRows.Top And Cursor_Y_Screen_Coordinates < GroupBoxROMFiles_Y_Screen_Offset + ButtonROMsListSwitchRows.Top + ButtonROMsListSwitchRows.Height Then
            ' Worked X example: with an X offset of 210, a button at Left 300 with Width 40
            ' matches when 510 < X < 550.
            ControlInformation.Text = DisabledButtonROMsListSwitchRowsText()
            Exit Sub
        ElseIf Cursor_X_Screen_Coordinates > GroupBoxROMFiles_X_Screen_Offset + ButtonROMsListMoveRowsUp.Left And Cursor_X_Screen_Coordinates < GroupBoxROMFiles_X_Screen_Offset + ButtonROMsListMoveRowsUp.Left + ButtonROMsListMoveRowsUp.Width And Cursor_Y_Screen_Coordinates > GroupBoxROMFiles_Y_Screen_Offset + ButtonROMsListMoveRowsUp.Top And Cursor_Y_Screen_Coordinates < GroupBoxROMFiles_Y_Screen_Offset + ButtonROMsListMoveRowsUp.Top + ButtonROMsListMoveRowsUp.Height Then
            ' Move up is tested before move down, so if their rectangles overlap, a pointer in the
            ' overlap shows the move-up disabled text.
            ControlInformation.Text = DisabledButtonROMsListMoveRowsUpText()
            Exit Sub
        ElseIf Cursor_X_Screen_Coordinates > GroupBoxROMFiles_X_Screen_Offset + ButtonROMsListMoveRowsDown.Left And Cursor_X_Screen_Coordinates < GroupBoxROMFiles_X_Screen_Offset + ButtonROMsListMoveRowsDown.Left + ButtonROMsListMoveRowsDown.Width And Cursor_Y_Screen_Coordinates > GroupBoxROMFiles_Y_Screen_Offset + ButtonROMsListMoveRowsDown.Top And Cursor_Y_Screen_Coordinates < GroupBoxROMFiles_Y_Screen_Offset + ButtonROMsListMoveRowsDown.Top + ButtonROMsListMoveRowsDown.Height Then
            ' While this button is disabled, its help comes from this thirteenth branch, just
            ' before the grid check box. While it is enabled, ButtonROMsListMoveRowsDown_MouseMove
            ' shows its Tag.
            ControlInformation.Text = DisabledButtonROMsListMoveRowsDownText()
            Exit Sub
        ElseIf Cursor_X_Screen_Coordinates > GroupBoxROMFiles_X_Screen_Offset + CheckBoxROMsListGrid.Left And Cursor_X_Screen_Coordinates < GroupBoxROMFiles_X_Screen_Offset + CheckBoxROMsListGrid.Left + CheckBoxROMsListGrid.Width And Cursor_Y_Screen_Coordinates > GroupBoxROMFiles_Y_Screen_Offset + CheckBoxROMsListGrid.Top And Cursor_Y_Screen_Coordinates < GroupBoxROMFiles_Y_Screen_Offset + CheckBoxROMsListGrid.Top + CheckBoxROMsListGrid.Height Then
            ' This is the fourteenth and last branch. A child that lies inside the group box but
            ' has no branch here gets the empty, normal-colour result below instead of disabled
            ' text.
            ControlInformation.Text = DisabledCheckBoxROMsListGridText()
            Exit Sub
        End If

        ' This is reached when the pointer is over the group box but outside every listed child,
        ' such as on its border or caption. The area is cleared and the colour restored.
        ControlInformationNormalColor()
        ' This also runs when the pointer is over a disabled control that has no branch above, so
        ' such a control shows an empty area in the normal colour.
        ControlInformation.Text = ""
    End Sub
    ''' <summary>
    ''' Only the text is cleared here; the colour stays as it was. That is why every MouseMove
    ''' handler sets a colour before setting text.
    ''' </summary>
    Private Sub GroupBoxROMFiles_MouseLeave(sender As Object, e As EventArgs) Handles GroupBoxROMFiles.MouseLeave
        ' Because MouseMove on the group box may have just set the disabled colour, the colour
        ' kept after this leave may be the disabled one until the next MouseMove sets it again.
        ControlInformation.Text = ""
    End Sub

    ''' <summary>
    ''' The minus and plus picture boxes are not part of either group box hit test, so these
    ''' handlers are their only source of help text.
    ''' </summary>
    Private Sub PictureBoxROMFilesMinus_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxROMFilesMinus.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = PictureBoxROMFilesMinus.Tag
    End Sub
    Private Sub PictureBoxROMFilesMinus_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxROMFilesMinus.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub PictureBoxROMFilesPlus_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxROMFilesPlus.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = PictureBoxROMFilesPlus.Tag
    End Sub
    Private Sub PictureBoxROMFilesPlus_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxROMFilesPlus.MouseLeave
        ControlInformation.Text = ""
    End Sub
    ''' <summary>
    ''' LabelROMFiles has no branch in GroupBoxROMFiles_MouseMove, so it gets help only through
    ''' these handlers, and only while it raises its own mouse events.
    ''' </summary>
    Private Sub LabelROMFiles_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelROMFiles.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = LabelROMFiles.Tag
    End Sub
    Private Sub LabelROMFiles_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelROMFiles.MouseLeave
        ControlInformation.Text = ""
    End Sub

    ''' <summary>
    ''' Both this handler and the group box hit test cover this check box. Which one runs depends
    ''' only on whether the check box is enabled.
    ''' </summary>
    Private Sub CheckBoxProtectROMsList_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBoxProtectROMsList.MouseMove
        ControlInformationNormalColor()
        ' The enabled text comes from Tag here, while the disabled text comes from
        ' DisabledCheckBoxProtectROMsListText in the group box handler. Editing one does not
        ' change the other.
        ControlInformation.Text = CheckBoxProtectROMsList.Tag
    End Sub
    Private Sub CheckBoxProtectROMsList_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxProtectROMsList.MouseLeave
        ControlInformation.Text = ""
    End Sub

    ''' <summary>
    ''' This button has the same split as the check box above. This handler runs while the button is
    ''' enabled, and the group box handler supplies DisabledButtonSelectROMFilesText while it is
    ''' disabled.
    ''' </summary>
    Private Sub ButtonSelectROMFiles_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonSelectROMFiles.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = ButtonSelectROMFiles.Tag
    End Sub
    Private Sub ButtonSelectROMFiles_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSelectROMFiles.MouseLeave
        ' After this leave, if the pointer is over an empty part of GroupBoxROMFiles, that
        ' handler's next MouseMove runs its hit test and, outside every listed child, ends in the
        ' empty, normal-colour state.
        ControlInformation.Text = ""
    End Sub
    ''' <summary>
    ''' This button is named directly in this Handles clause, in the matching MouseLeave, and in the
    ''' third branch of GroupBoxROMFiles_MouseMove. A rename must update all three.
    ''' </summary>
    Private Sub ButtonClearROMsList_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonClearROMsList.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = ButtonClearROMsList.Tag
    End Sub
    Private Sub ButtonClearROMsList_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonClearROMsList.MouseLeave
        ControlInformation.Text = ""
    End Sub
    ''' <summary>
    ''' The enabled text is fixed by Tag; these handlers never look at the list or any other state.
    ''' Only the switch to the group box handler, when the button is disabled, changes what is
    ''' shown.
    ''' </summary>
    Private Sub ButtonROMsListUndo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonROMsListUndo.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = ButtonROMsListUndo.Tag
    End Sub
    Private Sub ButtonROMsListUndo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonROMsListUndo.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub ButtonROMsListRedo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonROMsListRedo.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = ButtonROMsListRedo.Tag
    End Sub
    Private Sub ButtonROMsListRedo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonROMsListRedo.MouseLeave
        ControlInformation.Text = ""
    End Sub
    ''' <summary>
    ''' Help for this button comes from two places: Tag here while it is enabled, and
    ''' DisabledButtonROMsListExplorerText in the sixth branch of the group box handler while it is
    ''' disabled.
    ''' </summary>
    Private Sub ButtonROMsListExplorer_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonROMsListExplorer.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = ButtonROMsListExplorer.Tag
    End Sub
    Private Sub ButtonROMsListExplorer_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonROMsListExplorer.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub ButtonROMsListCMD_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonROMsListCMD.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = ButtonROMsListCMD.Tag
    End Sub
    Private Sub ButtonROMsListCMD_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonROMsListCMD.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub ButtonROMsListBackColor_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonROMsListBackColor.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = ButtonROMsListBackColor.Tag
    End Sub
    Private Sub ButtonROMsListBackColor_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonROMsListBackColor.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub ButtonROMsListFontColor_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonROMsListFontColor.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = ButtonROMsListFontColor.Tag
    End Sub
    Private Sub ButtonROMsListFontColor_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonROMsListFontColor.MouseLeave
        ControlInformation.Text = ""
    End Sub

    ''' <summary>
    ''' DeleteRow, SwitchRows, MoveRowsUp and MoveRowsDown each still need their own handler pair,
    ''' because every handler here names its control directly.
    ''' </summary>
    Private Sub ButtonROMsListDeleteRow_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonROMsListDeleteRow.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = ButtonROMsListDeleteRow.Tag
    End Sub
    Private Sub ButtonROMsListDeleteRow_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonROMsListDeleteRow.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub ButtonROMsListSwitchRows_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonROMsListSwitchRows.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = ButtonROMsListSwitchRows.Tag
    End Sub
    Private Sub ButtonROMsListSwitchRows_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonROMsListSwitchRows.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub ButtonROMsListMoveRowsUp_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonROMsListMoveRowsUp.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = ButtonROMsListMoveRowsUp.Tag
    End Sub
    Private Sub ButtonROMsListMoveRowsUp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonROMsListMoveRowsUp.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub ButtonROMsListMoveRowsDown_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonROMsListMoveRowsDown.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = ButtonROMsListMoveRowsDown.Tag
    End Sub
    Private Sub ButtonROMsListMoveRowsDown_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonROMsListMoveRowsDown.MouseLeave
        ControlInformation.Text = ""
    End Sub

    ''' <summary>
    ''' CheckBoxROMsListGrid is the last branch of the group box hit test. A child added to the
    ''' group box needs both its own handler pair and a new branch there to get disabled-state help.
    ''' </summary>
    Private Sub CheckBoxROMsListGrid_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBoxROMsListGrid.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = CheckBoxROMsListGrid.Tag
    End Sub
    Private Sub CheckBoxROMsListGrid_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxROMsListGrid.MouseLeave
        ControlInformation.Text = ""
    End Sub

    ''' <summary>
    ''' The grid shows one Tag text wherever the pointer is, with no per-cell or per-column help.
    ''' </summary>
    Private Sub DataGridViewROMsList_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridViewROMsList.MouseMove
        ControlInformationNormalColor()
        ' DataGridViewROMsList has no branch in either hit test, so no disabled-state text is
        ' defined for it in these handlers.
        ControlInformation.Text = DataGridViewROMsList.Tag
    End Sub
    Private Sub DataGridViewROMsList_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridViewROMsList.MouseLeave
        ControlInformation.Text = ""
    End Sub

    ''' <summary>
    ''' This uses the same disabled-child lookup as the ROM files group box, for the controls of the
    ''' unified ROM area. It has the same screen-coordinate offsets, the same strict edge tests and
    ''' the same first-match order.
    ''' </summary>
    Private Sub GroupBoxUnifiedROM_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBoxUnifiedROM.MouseMove
        ' This handler repeats the screen conversion instead of sharing code with
        ' GroupBoxROMFiles_MouseMove, so a change to how the offsets are computed must be made in
        ' both handlers.
        Dim Cursor_X_Screen_Coordinates As Integer = MousePosition.X
        Dim Cursor_Y_Screen_Coordinates As Integer = MousePosition.Y
        ' Example: a client origin at screen X 200 and a group box Left of 320 give an X offset of
        ' 520. A child at Left 15 with Width 80 then matches when 535 < X < 615.
        Dim GroupBoxUnifiedROM_X_Screen_Offset As Integer = GroupBoxUnifiedROM.Left + Me.RectangleToScreen(Me.ClientRectangle).Left
        ' Example: a client origin at screen Y 130 and a group box Top of 260 give 390. A child at
        ' Top 20 with Height 23 then matches when 410 < Y < 433.
        Dim GroupBoxUnifiedROM_Y_Screen_Offset As Integer = GroupBoxUnifiedROM.Top + Me.RectangleToScreen(Me.ClientRectangle).Top

        ' As above, the disabled colour is applied first and kept by each early exit.
        ControlInformationDisabledButtonColor()
        ' The lock check box is tested first, so it wins over any later control whose bounds
        ' overlap it.
        If Cursor_X_Screen_Coordinates > GroupBoxUnifiedROM_X_Screen_Offset + CheckBoxUnifiedROMLock.Left And Cursor_X_Screen_Coordinates < GroupBoxUnifiedROM_X_Screen_Offset + CheckBoxUnifiedROMLock.Left + CheckBoxUnifiedROMLock.Width And Cursor_Y_Screen_Coordinates > GroupBoxUnifiedROM_Y_Screen_Offset + CheckBoxUnifiedROMLock.Top And Cursor_Y_Screen_Coordinates < GroupBoxUnifiedROM_Y_Screen_Offset + CheckBoxUnifiedROMLock.Top + CheckBoxUnifiedROMLock.Height Then
            ' The lock check box's disabled text comes from DisabledCheckBoxUnifiedROMLockText,
            ' while CheckBoxUnifiedROMLock_MouseMove shows its Tag when it is enabled.
            ControlInformation.Text = DisabledCheckBoxUnifiedROMLockText()
            Exit Sub
        ElseIf Cursor_X_Screen_Coordinates > GroupBoxUnifiedROM_X_Screen_Offset + ButtonUnifiedROMSelect.Left And Cursor_X_Screen_Coordinates < GroupBoxUnifiedROM_X_Screen_Offset + ButtonUnifiedROMSelect.Left + ButtonUnifiedROMSelect.Width And Cursor_Y_Screen_Coordinates > GroupBoxUnifiedROM_Y_Screen_Offset + ButtonUnifiedROMSelect.Top And Cursor_Y_Screen_Coordinates < GroupBoxUnifiedROM_Y_Screen_Offset + ButtonUnifiedROMSelect.Top + ButtonUnifiedROMSelect.Height Then
            ControlInformation.Text = DisabledButtonUnifiedROMSelectText()
            Exit Sub
        ElseIf Cursor_X_Screen_Coordinates > GroupBoxUnifiedROM_X_Screen_Offset + ButtonUnifiedROMClear.Left And Cursor_X_Screen_Coordinates < GroupBoxUnifiedROM_X_Screen_Offset + ButtonUnifiedROMClear.Left + ButtonUnifiedROMClear.Width And Cursor_Y_Screen_Coordinates > GroupBoxUnifiedROM_Y_Screen_Offset + ButtonUnifiedROMClear.Top And Cursor_Y_Screen_Coordinates < GroupBoxUnifiedROM_Y_Screen_Offset + ButtonUnifiedROMClear.Top + ButtonUnifiedROMClear.Height Then
            ' As in the first group box, Exit Sub after the assignment keeps the closing reset
            ' from replacing this text with an empty string.
            ControlInformation.Text = DisabledButtonUnifiedROMClearText()
            Exit Sub
        ElseIf Cursor_X_Screen_Coordinates > GroupBoxUnifiedROM_X_Screen_Offset + ButtonUnifiedROMUndo.Left And Cursor_X_Screen_Coordinates < GroupBoxUnifiedROM_X_Screen_Offset + ButtonUnifiedROMUndo.Left + ButtonUnifiedROMUndo.Width And Cursor_Y_Screen_Coordinates > GroupBoxUnifiedROM_Y_Screen_Offset + ButtonUnifiedROMUndo.Top And Cursor_Y_Screen_Coordinates < GroupBoxUnifiedROM_Y_Screen_Offset + ButtonUnifiedROMUndo.Top + ButtonUnifiedROMUndo.Height Then
            ControlInformation.Text = DisabledButtonUnifiedROMUndoText()
            Exit Sub
        ElseIf Cursor_X_Screen_Coordinates > GroupBoxUnifiedROM_X_Screen_Offset + ButtonUnifiedROMRedo.Left And Cursor_X_Screen_Coordinates < GroupBoxUnifiedROM_X_Screen_Offset + ButtonUnifiedROMRedo.Left + ButtonUnifiedROMRedo.Width And Cursor_Y_Screen_Coordinates > GroupBoxUnifiedROM_Y_Screen_Offset + ButtonUnifiedROMRedo.Top And Cursor_Y_Screen_Coordinates < GroupBoxUnifiedROM_Y_Screen_Offset + ButtonUnifiedROMRedo.Top + ButtonUnifiedROMRedo.Height Then
            ' If Undo and Redo are both disabled and the pointer crosses from one to the other,
            ' the text switches on the group box's next MouseMove with no MouseLeave in between.
            ControlInformation.Text = DisabledButtonUnifiedROMRedoText()
            Exit Sub
        ElseIf Cursor_X_Screen_Coordinates > GroupBoxUnifiedROM_X_Screen_Offset + ButtonUnifiedROMExplorer.Left And Cursor_X_Screen_Coordinates < GroupBoxUnifiedROM_X_Screen_Offset + ButtonUnifiedROMExplorer.Left + ButtonUnifiedROMExplorer.Width And Cursor_Y_Screen_Coordinates > GroupBoxUnifiedROM_Y_Screen_Offset + ButtonUnifiedROMExplorer.Top And Cursor_Y_Screen_Coordinates < GroupBoxUnifiedROM_Y_Screen_Offset + ButtonUnifiedROMExplorer.Top + ButtonUnifiedROMExplorer.Height Then
            ControlInformation.Text = DisabledButtonUnifiedROMExplorerText()
            Exit Sub
        ElseIf Cursor_X_Screen_Coordinates > GroupBoxUnifiedROM_X_Screen_Offset + ButtonUnifiedROMCMD.Left And Cursor_X_Screen_Coordinates < GroupBoxUnifiedROM_X_Screen_Offset + ButtonUnifiedROMCMD.Left + ButtonUnifiedROMCMD.Width And Cursor_Y_Screen_Coordinates > GroupBoxUnifiedROM_Y_Screen_Offset + ButtonUnifiedROMCMD.Top And Cursor_Y_Screen_Coordinates < GroupBoxUnifiedROM_Y_Screen_Offset + ButtonUnifiedROMCMD.Top + ButtonUnifiedROMCMD.Height Then
            ControlInformation.Text = DisabledButtonUnifiedROMCMDText()
            Exit Sub
        ElseIf Cursor_X_Screen_Coordinates > GroupBoxUnifiedROM_X_Screen_Offset + ButtonUnifiedROMBackColor.Left And Cursor_X_Screen_Coordinates < GroupBoxUnifiedROM_X_Screen_Offset + ButtonUnifiedROMBackColor.Left + ButtonUnifiedROMBackColor.Width And Cursor_Y_Screen_Coordinates > GroupBoxUnifiedROM_Y_Screen_Offset + ButtonUnifiedROMBackColor.Top And Cursor_Y_Screen_Coordinates < GroupBoxUnifiedROM_Y_Screen_Offset + ButtonUnifiedROMBackColor.Top + ButtonUnifiedROMBackColor.Height Then
            ControlInformation.Text = DisabledButtonUnifiedROMBackColorText()
            Exit Sub
        ElseIf Cursor_X_Screen_Coordinates > GroupBoxUnifiedROM_X_Screen_Offset + ButtonUnifiedROMFontColor.Left And Cursor_X_Screen_Coordinates < GroupBoxUnifiedROM_X_Screen_Offset + ButtonUnifiedROMFontColor.Left + ButtonUnifiedROMFontColor.Width And Cursor_Y_Screen_Coordinates > GroupBoxUnifiedROM_Y_Screen_Offset + ButtonUnifiedROMFontColor.Top And Cursor_Y_Screen_Coordinates < GroupBoxUnifiedROM_Y_Screen_Offset + ButtonUnifiedROMFontColor.Top + ButtonUnifiedROMFontColor.Height Then
            ' Font colour is the ninth and last branch here, against fourteen in
            ' GroupBoxROMFiles_MouseMove; this group box has no row-button or grid-check-box
            ' branches.
            ControlInformation.Text = DisabledButtonUnifiedROMFontColorText()
            Exit Sub
        End If

        ' The pointer is over the group box but over none of its tested children, so the area is
        ' cleared and the normal colour restored.
        ControlInformationNormalColor()
        ' LabelUnifiedROMFilename, LabelUnifiedROM and the two picture boxes have no branch above,
        ' so no disabled-state text exists for them in this handler.
        ControlInformation.Text = ""
    End Sub
    ''' <summary>
    ''' As with the ROM files group box, only the text is cleared here, not the colour.
    ''' </summary>
    Private Sub GroupBoxUnifiedROM_MouseLeave(sender As Object, e As EventArgs) Handles GroupBoxUnifiedROM.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub PictureBoxUnifiedROMMinus_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxUnifiedROMMinus.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = PictureBoxUnifiedROMMinus.Tag
    End Sub
    Private Sub PictureBoxUnifiedROMMinus_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxUnifiedROMMinus.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub PictureBoxUnifiedROMPlus_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxUnifiedROMPlus.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = PictureBoxUnifiedROMPlus.Tag
    End Sub
    Private Sub PictureBoxUnifiedROMPlus_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxUnifiedROMPlus.MouseLeave
        ControlInformation.Text = ""
    End Sub
    ''' <summary>
    ''' LabelUnifiedROM and LabelROMFiles are separate controls with separate handlers, and each
    ''' shows only its own Tag.
    ''' </summary>
    Private Sub LabelUnifiedROM_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelUnifiedROM.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = LabelUnifiedROM.Tag
    End Sub
    Private Sub LabelUnifiedROM_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelUnifiedROM.MouseLeave
        ControlInformation.Text = ""
    End Sub

    ''' <summary>
    ''' Whether the lock box is checked makes no difference to the text. Which handler runs, and so
    ''' whether Tag or the disabled text is shown, depends only on whether the control is enabled.
    ''' </summary>
    Private Sub CheckBoxUnifiedROMLock_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBoxUnifiedROMLock.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = CheckBoxUnifiedROMLock.Tag
    End Sub
    Private Sub CheckBoxUnifiedROMLock_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxUnifiedROMLock.MouseLeave
        ControlInformation.Text = ""
    End Sub

    ''' <summary>
    ''' ButtonUnifiedROMSelect and ButtonSelectROMFiles are distinct controls with distinct Tags and
    ''' distinct disabled-text calls; the two group boxes share no handler.
    ''' </summary>
    Private Sub ButtonUnifiedROMSelect_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonUnifiedROMSelect.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = ButtonUnifiedROMSelect.Tag
    End Sub
    Private Sub ButtonUnifiedROMSelect_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonUnifiedROMSelect.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub ButtonUnifiedROMClear_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonUnifiedROMClear.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = ButtonUnifiedROMClear.Tag
    End Sub
    Private Sub ButtonUnifiedROMClear_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonUnifiedROMClear.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub ButtonUnifiedROMUndo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonUnifiedROMUndo.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = ButtonUnifiedROMUndo.Tag
    End Sub
    Private Sub ButtonUnifiedROMUndo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonUnifiedROMUndo.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub ButtonUnifiedROMRedo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonUnifiedROMRedo.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = ButtonUnifiedROMRedo.Tag
    End Sub
    Private Sub ButtonUnifiedROMRedo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonUnifiedROMRedo.MouseLeave
        ControlInformation.Text = ""
    End Sub
    ''' <summary>
    ''' The unified Explorer, CMD, back colour and font colour buttons each have their own handler
    ''' pair, separate from the ROM list buttons of the same kind.
    ''' </summary>
    Private Sub ButtonUnifiedROMExplorer_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonUnifiedROMExplorer.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = ButtonUnifiedROMExplorer.Tag
    End Sub
    Private Sub ButtonUnifiedROMExplorer_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonUnifiedROMExplorer.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub ButtonUnifiedROMCMD_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonUnifiedROMCMD.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = ButtonUnifiedROMCMD.Tag
    End Sub
    Private Sub ButtonUnifiedROMCMD_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonUnifiedROMCMD.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub ButtonUnifiedROMBackColor_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonUnifiedROMBackColor.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = ButtonUnifiedROMBackColor.Tag
    End Sub
    Private Sub ButtonUnifiedROMBackColor_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonUnifiedROMBackColor.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub ButtonUnifiedROMFontColor_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonUnifiedROMFontColor.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = ButtonUnifiedROMFontColor.Tag
    End Sub
    Private Sub ButtonUnifiedROMFontColor_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonUnifiedROMFontColor.MouseLeave
        ControlInformation.Text = ""
    End Sub

    ''' <summary>
    ''' This shows the label's Tag, not whatever file name the label itself displays.
    ''' </summary>
    Private Sub LabelUnifiedROMFilename_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelUnifiedROMFilename.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = LabelUnifiedROMFilename.Tag
    End Sub
    Private Sub LabelUnifiedROMFilename_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelUnifiedROMFilename.MouseLeave
        ' Leaving the file name label clears only ControlInformation; the label's own displayed
        ' text is untouched.
        ControlInformation.Text = ""
    End Sub

#End Region

#End Region

End Class
