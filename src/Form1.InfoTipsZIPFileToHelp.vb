Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the help text kept in the control's Tag. The color is reset first because a group box
    ''' handler may have left the disabled-button color on the information area. The other plain
    ''' MouseMove handlers below follow the same pattern.
    ''' </summary>
    Private Sub LabelUnifiedROMSizeBytes_MouseMove(sender As Object, e As MouseEventArgs) Handles LabelUnifiedROMSizeBytes.MouseMove
        ControlInformationNormalColor()
        ' Tag is typed Object, so this assignment relies on an implicit narrowing conversion to
        ' String, which Visual Basic allows only with Option Strict Off. A Tag left as Nothing
        ' converts to Nothing, and Control.Text stores that as an empty string, so an unset Tag
        ' just blanks the area. A Tag holding an object with no string conversion would throw
        ' InvalidCastException here.
        ControlInformation.Text = LabelUnifiedROMSizeBytes.Tag
    End Sub

    ''' <summary>
    ''' Only the text is cleared, so the color stays as it was until the next MouseMove handler sets
    ''' it. The other MouseLeave handlers work the same way.
    ''' </summary>
    Private Sub LabelUnifiedROMSizeBytes_MouseLeave(sender As Object, e As EventArgs) Handles LabelUnifiedROMSizeBytes.MouseLeave
        ' Writing the empty string matches what ProgressBar1_MouseMove and the group box Else
        ' branches write, so every way out of a control leaves the same blank area.
        ControlInformation.Text = ""
    End Sub

    Private Sub LabelUnifiedROMPath_MouseMove(sender As Object, e As MouseEventArgs) Handles LabelUnifiedROMPath.MouseMove
        ControlInformationNormalColor()
        ' This handler holds no text of its own. Changing the help for this label means changing
        ' its Tag wherever that is set, and the same is true of every Tag-based handler below.
        ControlInformation.Text = LabelUnifiedROMPath.Tag
    End Sub

    Private Sub LabelUnifiedROMPath_MouseLeave(sender As Object, e As EventArgs) Handles LabelUnifiedROMPath.MouseLeave
        ' MouseMove fires on each pointer movement and MouseLeave once on exit, so the area is
        ' blank from the moment the pointer leaves until another handler writes to it.
        ControlInformation.Text = ""
    End Sub

    ''' <summary>
    ''' A disabled child control raises no mouse events of its own in Windows Forms, so while the
    ''' pointer is over a disabled button or lock in this group box, the MouseMove reaches the group
    ''' box instead. This handler works out by hand which child is under the pointer and shows the
    ''' text explaining why that child cannot be used. Over an enabled child this handler does not
    ''' run, because that child's own MouseMove takes the pointer.
    ''' </summary>
    Private Sub GroupBoxZIPFile_MouseMove(sender As Object, e As MouseEventArgs) Handles GroupBoxZIPFile.MouseMove
        ' MousePosition is in screen coordinates, so the child bounds below are also moved into
        ' screen coordinates before they are compared.
        Dim MouseX As Integer = MousePosition.X
        ' Both reads use the shared Control.MousePosition property rather than e. The X and Y of e
        ' are relative to the group box, while this handler works in screen space throughout and
        ' never reads e.
        Dim MouseY As Integer = MousePosition.Y
        ' The group box Left and Top are relative to the form's client area, and the client area's
        ' screen origin is added to them. The sum is only right while the group box sits directly
        ' on the form. Inside another container, that container's offset would be missing from the
        ' sum.
        Dim GroupBoxZIPFileX As Integer = GroupBoxZIPFile.Left + Me.RectangleToScreen(Me.ClientRectangle).Left
        ' RectangleToScreen runs once for each axis. With the numbers of the example below, a
        ' client area at screen (100, 200) and a group box at Left 10, Top 20 give a group box
        ' origin of (110, 220), and each child's Left and Top are then added to that.
        Dim GroupBoxZIPFileY As Integer = GroupBoxZIPFile.Top + Me.RectangleToScreen(Me.ClientRectangle).Top
        ' The disabled color is set before the tests, so each matching branch only has to set the
        ' text. The Else branch switches back to the normal color.
        ControlInformationDisabledButtonColor()
        ' Bounds are tested with strict comparisons, so the outermost pixel row and column of each
        ' child count as outside. For example, with the client area at screen (100, 200), the
        ' group box at (10, 20) and the lock at (5, 15) sized 80 by 17, a hit needs X from 116 to
        ' 194 and Y from 236 to 251. The branches are tried in order and the first match wins, so
        ' where two children overlap, the earlier one decides the text.
        If (MouseX > GroupBoxZIPFileX + CheckBoxZIPFileLock.Left And MouseX < GroupBoxZIPFileX + CheckBoxZIPFileLock.Left + CheckBoxZIPFileLock.Width) And (MouseY > GroupBoxZIPFileY + CheckBoxZIPFileLock.Top And MouseY < GroupBoxZIPFileY + CheckBoxZIPFileLock.Top + CheckBoxZIPFileLock.Height) Then
            ' There is no Enabled check here, because reaching this handler over a child already
            ' means that child is disabled.
            ControlInformation.Text = DisabledCheckBoxZIPFileLockText()
        ElseIf (MouseX > GroupBoxZIPFileX + ButtonZIPFileSelect.Left And MouseX < GroupBoxZIPFileX + ButtonZIPFileSelect.Left + ButtonZIPFileSelect.Width) And (MouseY > GroupBoxZIPFileY + ButtonZIPFileSelect.Top And MouseY < GroupBoxZIPFileY + ButtonZIPFileSelect.Top + ButtonZIPFileSelect.Height) Then
            ' This branch is reached only when the pointer is outside the lock's rectangle. The
            ' text function is called again on every move over the button, so its result is
            ' fetched fresh each time rather than kept here.
            ControlInformation.Text = DisabledButtonZIPFileSelectText()
        ElseIf (MouseX > GroupBoxZIPFileX + ButtonZIPFileClear.Left And MouseX < GroupBoxZIPFileX + ButtonZIPFileClear.Left + ButtonZIPFileClear.Width) And (MouseY > GroupBoxZIPFileY + ButtonZIPFileClear.Top And MouseY < GroupBoxZIPFileY + ButtonZIPFileClear.Top + ButtonZIPFileClear.Height) Then
            ' Each branch pairs one child with its own Disabled...Text function. A child added to
            ' this group box needs its own ElseIf, or the pointer over it while it is disabled
            ' lands in the Else branch and shows nothing.
            ControlInformation.Text = DisabledButtonZIPFileClearText()
        ElseIf (MouseX > GroupBoxZIPFileX + ButtonZIPFileUndo.Left And MouseX < GroupBoxZIPFileX + ButtonZIPFileUndo.Left + ButtonZIPFileUndo.Width) And (MouseY > GroupBoxZIPFileY + ButtonZIPFileUndo.Top And MouseY < GroupBoxZIPFileY + ButtonZIPFileUndo.Top + ButtonZIPFileUndo.Height) Then
            ' With strict bounds, a shared one-pixel edge between two adjacent tested buttons
            ' matches neither of them. A pointer on that edge takes the Else branch, which clears
            ' the text and restores the normal color.
            ControlInformation.Text = DisabledButtonZIPFileUndoText()
        ElseIf (MouseX > GroupBoxZIPFileX + ButtonZIPFileRedo.Left And MouseX < GroupBoxZIPFileX + ButtonZIPFileRedo.Left + ButtonZIPFileRedo.Width) And (MouseY > GroupBoxZIPFileY + ButtonZIPFileRedo.Top And MouseY < GroupBoxZIPFileY + ButtonZIPFileRedo.Top + ButtonZIPFileRedo.Height) Then
            ' Redo gets its own disabled text, separate from Undo's, so the two buttons can
            ' explain different reasons even when both are disabled.
            ControlInformation.Text = DisabledButtonZIPFileRedoText()
        ElseIf (MouseX > GroupBoxZIPFileX + ButtonZIPFileExplorer.Left And MouseX < GroupBoxZIPFileX + ButtonZIPFileExplorer.Left + ButtonZIPFileExplorer.Width) And (MouseY > GroupBoxZIPFileY + ButtonZIPFileExplorer.Top And MouseY < GroupBoxZIPFileY + ButtonZIPFileExplorer.Top + ButtonZIPFileExplorer.Height) Then
            ' Branch order matters only where rectangles overlap. For children laid out apart from
            ' each other, any order of these tests gives the same text.
            ControlInformation.Text = DisabledButtonZIPFileExplorerText()
        ElseIf (MouseX > GroupBoxZIPFileX + ButtonZIPFileCMD.Left And MouseX < GroupBoxZIPFileX + ButtonZIPFileCMD.Left + ButtonZIPFileCMD.Width) And (MouseY > GroupBoxZIPFileY + ButtonZIPFileCMD.Top And MouseY < GroupBoxZIPFileY + ButtonZIPFileCMD.Top + ButtonZIPFileCMD.Height) Then
            ' The CMD button follows the same test. Only its rectangle and its text function
            ' differ from the neighbouring branches.
            ControlInformation.Text = DisabledButtonZIPFileCMDText()
        ElseIf (MouseX > GroupBoxZIPFileX + ButtonZIPFileBackColor.Left And MouseX < GroupBoxZIPFileX + ButtonZIPFileBackColor.Left + ButtonZIPFileBackColor.Width) And (MouseY > GroupBoxZIPFileY + ButtonZIPFileBackColor.Top And MouseY < GroupBoxZIPFileY + ButtonZIPFileBackColor.Top + ButtonZIPFileBackColor.Height) Then
            ' The two color buttons come last, so if either overlapped an earlier child, that
            ' earlier child's text would win.
            ControlInformation.Text = DisabledButtonZIPFileBackColorText()
        ElseIf (MouseX > GroupBoxZIPFileX + ButtonZIPFileFontColor.Left And MouseX < GroupBoxZIPFileX + ButtonZIPFileFontColor.Left + ButtonZIPFileFontColor.Width) And (MouseY > GroupBoxZIPFileY + ButtonZIPFileFontColor.Top And MouseY < GroupBoxZIPFileY + ButtonZIPFileFontColor.Top + ButtonZIPFileFontColor.Height) Then
            ' The full priority order is lock, Select, Clear, Undo, Redo, Explorer, CMD,
            ' BackColor, FontColor, and this is the last child tested.
            ControlInformation.Text = DisabledButtonZIPFileFontColorText()
        Else
            ' The pointer is over the group box itself or a gap between children, so no
            ' explanation is shown.
            ControlInformationNormalColor()
            ' When no child matched, the disabled color set before the tests is switched back.
            ' Pausing over the frame or a gap therefore never leaves blank text in the disabled
            ' color.
            ControlInformation.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' This is also raised when the pointer moves from the group box onto an enabled child. That
    ''' child's MouseMove then puts its own text in place.
    ''' </summary>
    Private Sub GroupBoxZIPFile_MouseLeave(sender As Object, e As EventArgs) Handles GroupBoxZIPFile.MouseLeave
        ' Only the text is cleared. If the pointer leaves the group box from over a disabled
        ' child, ControlInformation keeps the disabled-button color until the next MouseMove
        ' handler resets it.
        ControlInformation.Text = ""
    End Sub

    Private Sub PictureBoxZIPFileMinus_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBoxZIPFileMinus.MouseMove
        ControlInformationNormalColor()
        ' PictureBoxZIPFileMinus has no branch in GroupBoxZIPFile_MouseMove. This Tag is the only
        ' help it gets, and only while it is enabled.
        ControlInformation.Text = PictureBoxZIPFileMinus.Tag
    End Sub

    Private Sub PictureBoxZIPFileMinus_MouseLeave(sender As Object, e As EventArgs) Handles PictureBoxZIPFileMinus.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub PictureBoxZIPFilePlus_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBoxZIPFilePlus.MouseMove
        ControlInformationNormalColor()
        ' The same holds for the plus picture box: no handler here produces a disabled explanation
        ' for it.
        ControlInformation.Text = PictureBoxZIPFilePlus.Tag
    End Sub

    Private Sub PictureBoxZIPFilePlus_MouseLeave(sender As Object, e As EventArgs) Handles PictureBoxZIPFilePlus.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub LabelZIPFile_MouseMove(sender As Object, e As MouseEventArgs) Handles LabelZIPFile.MouseMove
        ControlInformationNormalColor()
        ' The text comes from the label's own Tag. No disabled text exists for this label in the
        ' group box hit test.
        ControlInformation.Text = LabelZIPFile.Tag
    End Sub

    Private Sub LabelZIPFile_MouseLeave(sender As Object, e As EventArgs) Handles LabelZIPFile.MouseLeave
        ControlInformation.Text = ""
    End Sub

    ''' <summary>
    ''' While the lock is enabled it shows its own Tag here. Once it is disabled,
    ''' GroupBoxZIPFile_MouseMove shows the explanation instead.
    ''' </summary>
    Private Sub CheckBoxZIPFileLock_MouseMove(sender As Object, e As MouseEventArgs) Handles CheckBoxZIPFileLock.MouseMove
        ControlInformationNormalColor()
        ' Because the lock is the first test in GroupBoxZIPFile_MouseMove, its disabled text also
        ' takes priority over any tested button that overlaps it.
        ControlInformation.Text = CheckBoxZIPFileLock.Tag
    End Sub

    Private Sub CheckBoxZIPFileLock_MouseLeave(sender As Object, e As EventArgs) Handles CheckBoxZIPFileLock.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonZIPFileSelect_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonZIPFileSelect.MouseMove
        ControlInformationNormalColor()
        ' While ButtonZIPFileSelect is disabled this handler does not run. For the same area,
        ' GroupBoxZIPFile_MouseMove shows DisabledButtonZIPFileSelectText instead.
        ControlInformation.Text = ButtonZIPFileSelect.Tag
    End Sub

    Private Sub ButtonZIPFileSelect_MouseLeave(sender As Object, e As EventArgs) Handles ButtonZIPFileSelect.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonZIPFileClear_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonZIPFileClear.MouseMove
        ControlInformationNormalColor()
        ' This Tag and DisabledButtonZIPFileClearText describe the same button in its two states,
        ' so a change of wording may need to be made in both places.
        ControlInformation.Text = ButtonZIPFileClear.Tag
    End Sub

    Private Sub ButtonZIPFileClear_MouseLeave(sender As Object, e As EventArgs) Handles ButtonZIPFileClear.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonZIPFileUndo_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonZIPFileUndo.MouseMove
        ControlInformationNormalColor()
        ' The enabled and disabled cases never run together. The group box receives MouseMove over
        ' this button only once the button is disabled.
        ControlInformation.Text = ButtonZIPFileUndo.Tag
    End Sub

    Private Sub ButtonZIPFileUndo_MouseLeave(sender As Object, e As EventArgs) Handles ButtonZIPFileUndo.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonZIPFileRedo_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonZIPFileRedo.MouseMove
        ControlInformationNormalColor()
        ' Redo follows the same two-state split as Undo: this Tag while enabled,
        ' DisabledButtonZIPFileRedoText while disabled.
        ControlInformation.Text = ButtonZIPFileRedo.Tag
    End Sub

    Private Sub ButtonZIPFileRedo_MouseLeave(sender As Object, e As EventArgs) Handles ButtonZIPFileRedo.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonZIPFileExplorer_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonZIPFileExplorer.MouseMove
        ControlInformationNormalColor()
        ' The Tag is read at each move, so changing the Tag at run time takes effect on the next
        ' pointer movement over the button.
        ControlInformation.Text = ButtonZIPFileExplorer.Tag
    End Sub

    Private Sub ButtonZIPFileExplorer_MouseLeave(sender As Object, e As EventArgs) Handles ButtonZIPFileExplorer.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonZIPFileCMD_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonZIPFileCMD.MouseMove
        ControlInformationNormalColor()
        ' The CMD button's disabled counterpart is DisabledButtonZIPFileCMDText in the group box
        ' handler.
        ControlInformation.Text = ButtonZIPFileCMD.Tag
    End Sub

    Private Sub ButtonZIPFileCMD_MouseLeave(sender As Object, e As EventArgs) Handles ButtonZIPFileCMD.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonZIPFileBackColor_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonZIPFileBackColor.MouseMove
        ControlInformationNormalColor()
        ' This is the enabled-state text. The disabled state of the back color button is explained
        ' by DisabledButtonZIPFileBackColorText.
        ControlInformation.Text = ButtonZIPFileBackColor.Tag
    End Sub

    Private Sub ButtonZIPFileBackColor_MouseLeave(sender As Object, e As EventArgs) Handles ButtonZIPFileBackColor.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonZIPFileFontColor_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonZIPFileFontColor.MouseMove
        ControlInformationNormalColor()
        ' FontColor is the last child in the ZIP file hit test, and this handler covers it only
        ' while it is enabled.
        ControlInformation.Text = ButtonZIPFileFontColor.Tag
    End Sub

    Private Sub ButtonZIPFileFontColor_MouseLeave(sender As Object, e As EventArgs) Handles ButtonZIPFileFontColor.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub LabelZIPFileFilename_MouseMove(sender As Object, e As MouseEventArgs) Handles LabelZIPFileFilename.MouseMove
        ControlInformationNormalColor()
        ' No group box branch covers this label, so while it is disabled nothing here writes its
        ' help.
        ControlInformation.Text = LabelZIPFileFilename.Tag
    End Sub

    Private Sub LabelZIPFileFilename_MouseLeave(sender As Object, e As EventArgs) Handles LabelZIPFileFilename.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub LabelZIPFileSizeBytes_MouseMove(sender As Object, e As MouseEventArgs) Handles LabelZIPFileSizeBytes.MouseMove
        ControlInformationNormalColor()
        ' This works like the file name label: Tag text only, with the color reset so any disabled
        ' color left earlier does not carry over.
        ControlInformation.Text = LabelZIPFileSizeBytes.Tag
    End Sub

    Private Sub LabelZIPFileSizeBytes_MouseLeave(sender As Object, e As EventArgs) Handles LabelZIPFileSizeBytes.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub LabelZIPFilePath_MouseMove(sender As Object, e As MouseEventArgs) Handles LabelZIPFilePath.MouseMove
        ControlInformationNormalColor()
        ' The label's Tag is the whole source of its help text. An empty or unset Tag simply
        ' blanks the area.
        ControlInformation.Text = LabelZIPFilePath.Tag
    End Sub

    Private Sub LabelZIPFilePath_MouseLeave(sender As Object, e As EventArgs) Handles LabelZIPFilePath.MouseLeave
        ControlInformation.Text = ""
    End Sub

    ''' <summary>
    ''' This is the same hit test as the ZIP file group box, run over the external command controls.
    ''' The same rules apply on screen coordinates, strict bounds, first-match branch order and
    ''' placement directly on the form.
    ''' </summary>
    Private Sub GroupBoxExternalCommand_MouseMove(sender As Object, e As MouseEventArgs) Handles GroupBoxExternalCommand.MouseMove
        ' These are the same screen-space reads as in the ZIP file handler, and e is again unused.
        Dim MouseX As Integer = MousePosition.X
        Dim MouseY As Integer = MousePosition.Y
        ' This adds the form's client origin to the group box Left. The sum is the group box's
        ' screen X only while the form is its direct parent.
        Dim GroupBoxExternalCommandX As Integer = GroupBoxExternalCommand.Left + Me.RectangleToScreen(Me.ClientRectangle).Left
        Dim GroupBoxExternalCommandY As Integer = GroupBoxExternalCommand.Top + Me.RectangleToScreen(Me.ClientRectangle).Top
        ' The color is set once before testing, so each of the nine branches below only assigns
        ' the text.
        ControlInformationDisabledButtonColor()
        ' For example, with the client area at screen (300, 150), the group box at (12, 240) and
        ' the lock at (200, 40) sized 75 by 23, the origin is (312, 390). A hit then needs X from
        ' 513 to 586 and Y from 431 to 452.
        If (MouseX > GroupBoxExternalCommandX + CheckBoxExternalCommandLock.Left And MouseX < GroupBoxExternalCommandX + CheckBoxExternalCommandLock.Left + CheckBoxExternalCommandLock.Width) And (MouseY > GroupBoxExternalCommandY + CheckBoxExternalCommandLock.Top And MouseY < GroupBoxExternalCommandY + CheckBoxExternalCommandLock.Top + CheckBoxExternalCommandLock.Height) Then
            ControlInformation.Text = DisabledCheckBoxExternalCommandLockText()
        ElseIf (MouseX > GroupBoxExternalCommandX + ButtonExternalCommandSelectPath.Left And MouseX < GroupBoxExternalCommandX + ButtonExternalCommandSelectPath.Left + ButtonExternalCommandSelectPath.Width) And (MouseY > GroupBoxExternalCommandY + ButtonExternalCommandSelectPath.Top And MouseY < GroupBoxExternalCommandY + ButtonExternalCommandSelectPath.Top + ButtonExternalCommandSelectPath.Height) Then
            ' DisabledButtonExternalCommandSelectPathText is called only for a point inside this
            ' button's rectangle and outside the lock's.
            ControlInformation.Text = DisabledButtonExternalCommandSelectPathText()
        ElseIf (MouseX > GroupBoxExternalCommandX + ButtonExternalCommandClear.Left And MouseX < GroupBoxExternalCommandX + ButtonExternalCommandClear.Left + ButtonExternalCommandClear.Width) And (MouseY > GroupBoxExternalCommandY + ButtonExternalCommandClear.Top And MouseY < GroupBoxExternalCommandY + ButtonExternalCommandClear.Top + ButtonExternalCommandClear.Height) Then
            ' The Clear button's explanation comes from its own function, just like the matching
            ' branch of the ZIP file handler.
            ControlInformation.Text = DisabledButtonExternalCommandClearText()
        ElseIf (MouseX > GroupBoxExternalCommandX + ButtonExternalCommandUndo.Left And MouseX < GroupBoxExternalCommandX + ButtonExternalCommandUndo.Left + ButtonExternalCommandUndo.Width) And (MouseY > GroupBoxExternalCommandY + ButtonExternalCommandUndo.Top And MouseY < GroupBoxExternalCommandY + ButtonExternalCommandUndo.Top + ButtonExternalCommandUndo.Height) Then
            ' Undo and Redo are tested one after the other. A point on an edge they share is
            ' caught by neither test.
            ControlInformation.Text = DisabledButtonExternalCommandUndoText()
        ElseIf (MouseX > GroupBoxExternalCommandX + ButtonExternalCommandRedo.Left And MouseX < GroupBoxExternalCommandX + ButtonExternalCommandRedo.Left + ButtonExternalCommandRedo.Width) And (MouseY > GroupBoxExternalCommandY + ButtonExternalCommandRedo.Top And MouseY < GroupBoxExternalCommandY + ButtonExternalCommandRedo.Top + ButtonExternalCommandRedo.Height) Then
            ' The Redo branch follows the same bounds arithmetic as every branch above.
            ControlInformation.Text = DisabledButtonExternalCommandRedoText()
        ElseIf (MouseX > GroupBoxExternalCommandX + ButtonExternalCommandExplorer.Left And MouseX < GroupBoxExternalCommandX + ButtonExternalCommandExplorer.Left + ButtonExternalCommandExplorer.Width) And (MouseY > GroupBoxExternalCommandY + ButtonExternalCommandExplorer.Top And MouseY < GroupBoxExternalCommandY + ButtonExternalCommandExplorer.Top + ButtonExternalCommandExplorer.Height) Then
            ' DisabledButtonExternalCommandExplorerText is evaluated only when the pointer is
            ' inside the Explorer button and no earlier rectangle matched.
            ControlInformation.Text = DisabledButtonExternalCommandExplorerText()
        ElseIf (MouseX > GroupBoxExternalCommandX + ButtonExternalCommandCMD.Left And MouseX < GroupBoxExternalCommandX + ButtonExternalCommandCMD.Left + ButtonExternalCommandCMD.Width) And (MouseY > GroupBoxExternalCommandY + ButtonExternalCommandCMD.Top And MouseY < GroupBoxExternalCommandY + ButtonExternalCommandCMD.Top + ButtonExternalCommandCMD.Height) Then
            ' The CMD branch comes after Explorer in the priority order.
            ControlInformation.Text = DisabledButtonExternalCommandCMDText()
        ElseIf (MouseX > GroupBoxExternalCommandX + ButtonExternalCommandBackColor.Left And MouseX < GroupBoxExternalCommandX + ButtonExternalCommandBackColor.Left + ButtonExternalCommandBackColor.Width) And (MouseY > GroupBoxExternalCommandY + ButtonExternalCommandBackColor.Top And MouseY < GroupBoxExternalCommandY + ButtonExternalCommandBackColor.Top + ButtonExternalCommandBackColor.Height) Then
            ' The back color branch comes second to last, so only FontColor ranks below it.
            ControlInformation.Text = DisabledButtonExternalCommandBackColorText()
        ElseIf (MouseX > GroupBoxExternalCommandX + ButtonExternalCommandFontColor.Left And MouseX < GroupBoxExternalCommandX + ButtonExternalCommandFontColor.Left + ButtonExternalCommandFontColor.Width) And (MouseY > GroupBoxExternalCommandY + ButtonExternalCommandFontColor.Top And MouseY < GroupBoxExternalCommandY + ButtonExternalCommandFontColor.Top + ButtonExternalCommandFontColor.Height) Then
            ' FontColor is the final tested child. Anything past it falls to the Else branch.
            ControlInformation.Text = DisabledButtonExternalCommandFontColorText()
        Else
            ' This restores the normal color for the frame and gaps, matching the Else branch of
            ' the ZIP file handler.
            ControlInformationNormalColor()
            ControlInformation.Text = ""
        End If
    End Sub

    Private Sub GroupBoxExternalCommand_MouseLeave(sender As Object, e As EventArgs) Handles GroupBoxExternalCommand.MouseLeave
        ' As with the ZIP file group box, leaving clears the text but keeps whatever color was
        ' last set.
        ControlInformation.Text = ""
    End Sub

    Private Sub PictureBoxExternalCommandMinus_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBoxExternalCommandMinus.MouseMove
        ControlInformationNormalColor()
        ' No branch in GroupBoxExternalCommand_MouseMove covers this picture box, so its help
        ' appears only while it is enabled.
        ControlInformation.Text = PictureBoxExternalCommandMinus.Tag
    End Sub

    Private Sub PictureBoxExternalCommandMinus_MouseLeave(sender As Object, e As EventArgs) Handles PictureBoxExternalCommandMinus.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub PictureBoxExternalCommandPlus_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBoxExternalCommandPlus.MouseMove
        ControlInformationNormalColor()
        ' This works the same way as the minus picture box: Tag text only, with no disabled
        ' explanation produced here.
        ControlInformation.Text = PictureBoxExternalCommandPlus.Tag
    End Sub

    Private Sub PictureBoxExternalCommandPlus_MouseLeave(sender As Object, e As EventArgs) Handles PictureBoxExternalCommandPlus.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub LabelExternalCommand_MouseMove(sender As Object, e As MouseEventArgs) Handles LabelExternalCommand.MouseMove
        ControlInformationNormalColor()
        ' The label shows its own Tag, unlike LabelExternalCommand2, which borrows the text box's
        ' Tag.
        ControlInformation.Text = LabelExternalCommand.Tag
    End Sub

    Private Sub LabelExternalCommand_MouseLeave(sender As Object, e As EventArgs) Handles LabelExternalCommand.MouseLeave
        ControlInformation.Text = ""
    End Sub

    ''' <summary>
    ''' While the lock is enabled it shows its own Tag here. Once it is disabled,
    ''' GroupBoxExternalCommand_MouseMove shows the explanation instead.
    ''' </summary>
    Private Sub CheckBoxExternalCommandLock_MouseMove(sender As Object, e As MouseEventArgs) Handles CheckBoxExternalCommandLock.MouseMove
        ControlInformationNormalColor()
        ' Because the lock is the first test in the external command hit test, its disabled text
        ' wins over any overlapping button.
        ControlInformation.Text = CheckBoxExternalCommandLock.Tag
    End Sub

    Private Sub CheckBoxExternalCommandLock_MouseLeave(sender As Object, e As EventArgs) Handles CheckBoxExternalCommandLock.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonExternalCommandSelectPath_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonExternalCommandSelectPath.MouseMove
        ControlInformationNormalColor()
        ' While disabled, this button's area is explained by
        ' DisabledButtonExternalCommandSelectPathText in the group box handler instead.
        ControlInformation.Text = ButtonExternalCommandSelectPath.Tag
    End Sub

    Private Sub ButtonExternalCommandSelectPath_MouseLeave(sender As Object, e As EventArgs) Handles ButtonExternalCommandSelectPath.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonExternalCommandClear_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonExternalCommandClear.MouseMove
        ControlInformationNormalColor()
        ' This Tag and DisabledButtonExternalCommandClearText cover the two states of one button
        ' and should be kept in step.
        ControlInformation.Text = ButtonExternalCommandClear.Tag
    End Sub

    Private Sub ButtonExternalCommandClear_MouseLeave(sender As Object, e As EventArgs) Handles ButtonExternalCommandClear.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonExternalCommandUndo_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonExternalCommandUndo.MouseMove
        ControlInformationNormalColor()
        ' This runs only while Undo is enabled. The group box handler takes over once it is
        ' disabled.
        ControlInformation.Text = ButtonExternalCommandUndo.Tag
    End Sub

    Private Sub ButtonExternalCommandUndo_MouseLeave(sender As Object, e As EventArgs) Handles ButtonExternalCommandUndo.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonExternalCommandRedo_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonExternalCommandRedo.MouseMove
        ControlInformationNormalColor()
        ' Redo follows the same split, with the group box providing the disabled text.
        ControlInformation.Text = ButtonExternalCommandRedo.Tag
    End Sub

    Private Sub ButtonExternalCommandRedo_MouseLeave(sender As Object, e As EventArgs) Handles ButtonExternalCommandRedo.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonExternalCommandExplorer_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonExternalCommandExplorer.MouseMove
        ControlInformationNormalColor()
        ' The Tag is read afresh on each move, so a changed Tag shows on the next movement.
        ControlInformation.Text = ButtonExternalCommandExplorer.Tag
    End Sub

    Private Sub ButtonExternalCommandExplorer_MouseLeave(sender As Object, e As EventArgs) Handles ButtonExternalCommandExplorer.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonExternalCommandCMD_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonExternalCommandCMD.MouseMove
        ControlInformationNormalColor()
        ' The disabled counterpart of this button is DisabledButtonExternalCommandCMDText.
        ControlInformation.Text = ButtonExternalCommandCMD.Tag
    End Sub

    Private Sub ButtonExternalCommandCMD_MouseLeave(sender As Object, e As EventArgs) Handles ButtonExternalCommandCMD.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonExternalCommandBackColor_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonExternalCommandBackColor.MouseMove
        ControlInformationNormalColor()
        ' This is the enabled-state help. The disabled state is covered by the group box hit test.
        ControlInformation.Text = ButtonExternalCommandBackColor.Tag
    End Sub

    Private Sub ButtonExternalCommandBackColor_MouseLeave(sender As Object, e As EventArgs) Handles ButtonExternalCommandBackColor.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonExternalCommandFontColor_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonExternalCommandFontColor.MouseMove
        ControlInformationNormalColor()
        ' FontColor is last in the external command hit test, and this handler covers only its
        ' enabled state.
        ControlInformation.Text = ButtonExternalCommandFontColor.Tag
    End Sub

    Private Sub ButtonExternalCommandFontColor_MouseLeave(sender As Object, e As EventArgs) Handles ButtonExternalCommandFontColor.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub TextBoxExternalCommand_MouseMove(sender As Object, e As MouseEventArgs) Handles TextBoxExternalCommand.MouseMove
        ControlInformationNormalColor()
        ' TextBoxExternalCommand's Tag is also read by LabelExternalCommand2_MouseMove. Editing
        ' this Tag therefore changes the help for two controls.
        ControlInformation.Text = TextBoxExternalCommand.Tag
    End Sub

    Private Sub TextBoxExternalCommand_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxExternalCommand.MouseLeave
        ControlInformation.Text = ""
    End Sub

    ''' <summary>
    ''' This label shows the help text from TextBoxExternalCommand rather than a Tag of its own.
    ''' Both controls therefore give the same explanation, and only the text box's Tag carries it.
    ''' </summary>
    Private Sub LabelExternalCommand2_MouseMove(sender As Object, e As MouseEventArgs) Handles LabelExternalCommand2.MouseMove
        ControlInformationNormalColor()
        ' If TextBoxExternalCommand's Tag is Nothing, both this label and the text box blank the
        ' area.
        ControlInformation.Text = TextBoxExternalCommand.Tag
    End Sub

    Private Sub LabelExternalCommand2_MouseLeave(sender As Object, e As EventArgs) Handles LabelExternalCommand2.MouseLeave
        ControlInformation.Text = ""
    End Sub

    ''' <summary>
    ''' The progress bar has no help text. Moving onto it clears the area and also resets the color,
    ''' so a disabled-button color left by a group box handler does not carry over.
    ''' </summary>
    Private Sub ProgressBar1_MouseMove(sender As Object, e As MouseEventArgs) Handles ProgressBar1.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = ""
    End Sub

    Private Sub ProgressBar1_MouseLeave(sender As Object, e As EventArgs) Handles ProgressBar1.MouseLeave
        ' Leaving the bar clears the text again. The color was already reset in
        ' ProgressBar1_MouseMove.
        ControlInformation.Text = ""
    End Sub

    ''' <summary>
    ''' Unlike the other two group boxes, this one tests only ButtonRemoveCustomLanguage and checks
    ''' Enabled explicitly. The explanation and the disabled color therefore appear only while that
    ''' button is disabled. Elsewhere in the group box the Else branch clears the area.
    ''' </summary>
    Private Sub GroupBoxLanguage_MouseMove(sender As Object, e As MouseEventArgs) Handles GroupBoxLanguage.MouseMove
        ' This handler uses the same screen-space reads, and e is unused here too.
        Dim MouseX As Integer = MousePosition.X
        Dim MouseY As Integer = MousePosition.Y
        ' The origin is computed the same way as for the other two group boxes, so it also assumes
        ' the group box sits directly on the form.
        Dim GroupBoxLanguageX As Integer = GroupBoxLanguage.Left + Me.RectangleToScreen(Me.ClientRectangle).Left
        Dim GroupBoxLanguageY As Integer = GroupBoxLanguage.Top + Me.RectangleToScreen(Me.ClientRectangle).Top
        ' This uses the same screen-coordinate hit test with strict bounds as the ZIP file group
        ' box, with the added condition that the button is disabled.
        If (MouseX > GroupBoxLanguageX + ButtonRemoveCustomLanguage.Left And MouseX < GroupBoxLanguageX + ButtonRemoveCustomLanguage.Left + ButtonRemoveCustomLanguage.Width) And (MouseY > GroupBoxLanguageY + ButtonRemoveCustomLanguage.Top And MouseY < GroupBoxLanguageY + ButtonRemoveCustomLanguage.Top + ButtonRemoveCustomLanguage.Height) And Not ButtonRemoveCustomLanguage.Enabled Then
            ' Setting the color inside the branch, rather than before the If, means the disabled
            ' color is on only while the hit test and the Enabled condition both hold.
            ControlInformationDisabledButtonColor()
            ' A single member supplies this text, unlike the per-control functions used by the
            ' other two group boxes.
            ControlInformation.Text = DisabledButtonCustomLanguage
        Else
            ' The color is set inside each branch here, not before the test as in the other two
            ' group boxes.
            ControlInformationNormalColor()
            ' Any point in the group box other than a disabled ButtonRemoveCustomLanguage clears
            ' the area and resets the color.
            ControlInformation.Text = ""
        End If
    End Sub

    Private Sub GroupBoxLanguage_MouseLeave(sender As Object, e As EventArgs) Handles GroupBoxLanguage.MouseLeave
        ' Leaving clears only the text. The disabled color from the branch above can remain until
        ' another MouseMove handler resets it.
        ControlInformation.Text = ""
    End Sub

    Private Sub RadioButtonGreek_MouseMove(sender As Object, e As MouseEventArgs) Handles RadioButtonGreek.MouseMove
        ControlInformationNormalColor()
        ' GroupBoxLanguage_MouseMove tests only ButtonRemoveCustomLanguage, so this radio button
        ' has no disabled explanation and shows its Tag only while enabled.
        ControlInformation.Text = RadioButtonGreek.Tag
    End Sub

    Private Sub RadioButtonGreek_MouseLeave(sender As Object, e As EventArgs) Handles RadioButtonGreek.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub RadioButtonEnglish_MouseMove(sender As Object, e As MouseEventArgs) Handles RadioButtonEnglish.MouseMove
        ControlInformationNormalColor()
        ' This works the same way as the Greek option, with the text taken from the radio button's
        ' own Tag.
        ControlInformation.Text = RadioButtonEnglish.Tag
    End Sub

    Private Sub RadioButtonEnglish_MouseLeave(sender As Object, e As EventArgs) Handles RadioButtonEnglish.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub RadioButtonCustomLanguage_MouseMove(sender As Object, e As MouseEventArgs) Handles RadioButtonCustomLanguage.MouseMove
        ControlInformationNormalColor()
        ' The custom language option likewise has help only from its Tag while enabled.
        ControlInformation.Text = RadioButtonCustomLanguage.Tag
    End Sub

    Private Sub RadioButtonCustomLanguage_MouseLeave(sender As Object, e As EventArgs) Handles RadioButtonCustomLanguage.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonAddCustomLanguage_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonAddCustomLanguage.MouseMove
        ControlInformationNormalColor()
        ' ButtonAddCustomLanguage is not tested in GroupBoxLanguage_MouseMove. Unlike the remove
        ' button, it gets no special text while disabled.
        ControlInformation.Text = ButtonAddCustomLanguage.Tag
    End Sub

    Private Sub ButtonAddCustomLanguage_MouseLeave(sender As Object, e As EventArgs) Handles ButtonAddCustomLanguage.MouseLeave
        ControlInformation.Text = ""
    End Sub

    ''' <summary>
    ''' This handler runs only while the button is enabled. The disabled case is handled by
    ''' GroupBoxLanguage_MouseMove.
    ''' </summary>
    Private Sub ButtonRemoveCustomLanguage_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonRemoveCustomLanguage.MouseMove
        ControlInformationNormalColor()
        ' The Tag describes the enabled button. Its disabled state shows
        ' DisabledButtonCustomLanguage through the group box handler.
        ControlInformation.Text = ButtonRemoveCustomLanguage.Tag
    End Sub

    Private Sub ButtonRemoveCustomLanguage_MouseLeave(sender As Object, e As EventArgs) Handles ButtonRemoveCustomLanguage.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonJoinROMFiles_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonJoinROMFiles.MouseMove
        ControlInformationNormalColor()
        ' No hit test here covers this button, so while it is disabled nothing here writes its
        ' help.
        ControlInformation.Text = ButtonJoinROMFiles.Tag
    End Sub

    Private Sub ButtonJoinROMFiles_MouseLeave(sender As Object, e As EventArgs) Handles ButtonJoinROMFiles.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonSeparateROMFiles_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonSeparateROMFiles.MouseMove
        ControlInformationNormalColor()
        ' The text comes only from this button's Tag, and only while the button is enabled.
        ControlInformation.Text = ButtonSeparateROMFiles.Tag
    End Sub

    Private Sub ButtonSeparateROMFiles_MouseLeave(sender As Object, e As EventArgs) Handles ButtonSeparateROMFiles.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonAddROMInZIPFile_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonAddROMInZIPFile.MouseMove
        ControlInformationNormalColor()
        ' The same enabled-only Tag rule holds for this button.
        ControlInformation.Text = ButtonAddROMInZIPFile.Tag
    End Sub

    Private Sub ButtonAddROMInZIPFile_MouseLeave(sender As Object, e As EventArgs) Handles ButtonAddROMInZIPFile.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonRunExternalCommand_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonRunExternalCommand.MouseMove
        ControlInformationNormalColor()
        ' This button has help only while enabled. No disabled text is produced for it by any
        ' handler here.
        ControlInformation.Text = ButtonRunExternalCommand.Tag
    End Sub

    Private Sub ButtonRunExternalCommand_MouseLeave(sender As Object, e As EventArgs) Handles ButtonRunExternalCommand.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub Button12_MouseMove(sender As Object, e As MouseEventArgs) Handles Button12.MouseMove
        ControlInformationNormalColor()
        ' Button12 follows the same Tag-based pattern, with no disabled-state text.
        ControlInformation.Text = Button12.Tag
    End Sub

    Private Sub Button12_MouseLeave(sender As Object, e As EventArgs) Handles Button12.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub Button23_MouseMove(sender As Object, e As MouseEventArgs) Handles Button23.MouseMove
        ControlInformationNormalColor()
        ' Button23 shows its own Tag, not Button12's or Button123's.
        ControlInformation.Text = Button23.Tag
    End Sub

    Private Sub Button23_MouseLeave(sender As Object, e As EventArgs) Handles Button23.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub Button123_MouseMove(sender As Object, e As MouseEventArgs) Handles Button123.MouseMove
        ControlInformationNormalColor()
        ' Button123 reads its own Tag, independent of the two similarly named buttons above.
        ControlInformation.Text = Button123.Tag
    End Sub

    Private Sub Button123_MouseLeave(sender As Object, e As EventArgs) Handles Button123.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonOpenSettings_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonOpenSettings.MouseMove
        ControlInformationNormalColor()
        ' The settings buttons each show their own Tag, and none of them is covered by a group box
        ' hit test.
        ControlInformation.Text = ButtonOpenSettings.Tag
    End Sub

    Private Sub ButtonOpenSettings_MouseLeave(sender As Object, e As EventArgs) Handles ButtonOpenSettings.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonSaveSettings_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonSaveSettings.MouseMove
        ControlInformationNormalColor()
        ' Reading the Tag at each move lets a Tag changed at run time take effect on the next
        ' movement.
        ControlInformation.Text = ButtonSaveSettings.Tag
    End Sub

    Private Sub ButtonSaveSettings_MouseLeave(sender As Object, e As EventArgs) Handles ButtonSaveSettings.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonLoadSettings_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonLoadSettings.MouseMove
        ControlInformationNormalColor()
        ' This is the enabled-only help, like the other settings buttons.
        ControlInformation.Text = ButtonLoadSettings.Tag
    End Sub

    Private Sub ButtonLoadSettings_MouseLeave(sender As Object, e As EventArgs) Handles ButtonLoadSettings.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonLoadDefaultSettings_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonLoadDefaultSettings.MouseMove
        ControlInformationNormalColor()
        ' An empty or unset Tag on this button leaves the area blank.
        ControlInformation.Text = ButtonLoadDefaultSettings.Tag
    End Sub

    Private Sub ButtonLoadDefaultSettings_MouseLeave(sender As Object, e As EventArgs) Handles ButtonLoadDefaultSettings.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonTipsAndTricks_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonTipsAndTricks.MouseMove
        ControlInformationNormalColor()
        ' This follows the same reset-then-Tag order as every plain handler.
        ControlInformation.Text = ButtonTipsAndTricks.Tag
    End Sub

    Private Sub ButtonTipsAndTricks_MouseLeave(sender As Object, e As EventArgs) Handles ButtonTipsAndTricks.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonWhatsNew_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonWhatsNew.MouseMove
        ControlInformationNormalColor()
        ' While this button is disabled, no handler here shows its text.
        ControlInformation.Text = ButtonWhatsNew.Tag
    End Sub

    Private Sub ButtonWhatsNew_MouseLeave(sender As Object, e As EventArgs) Handles ButtonWhatsNew.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonAbout_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonAbout.MouseMove
        ControlInformationNormalColor()
        ' The help comes from this button's Tag alone.
        ControlInformation.Text = ButtonAbout.Tag
    End Sub

    Private Sub ButtonAbout_MouseLeave(sender As Object, e As EventArgs) Handles ButtonAbout.MouseLeave
        ControlInformation.Text = ""
    End Sub

    Private Sub ButtonHelp_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonHelp.MouseMove
        ControlInformationNormalColor()
        ' This is the last plain handler, and it keeps the same color-then-Tag order as the rest.
        ControlInformation.Text = ButtonHelp.Tag
    End Sub

    Private Sub ButtonHelp_MouseLeave(sender As Object, e As EventArgs) Handles ButtonHelp.MouseLeave
        ' Clearing on leave keeps this button's help from staying up while the pointer is
        ' elsewhere.
        ControlInformation.Text = ""
    End Sub

End Class
