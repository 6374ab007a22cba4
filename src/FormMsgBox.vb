''' <summary>
''' A custom message box that lines up its visible Yes, OK, No and Cancel buttons along the bottom
''' right, keeps keyboard focus on one of them, and reports the user's choice by writing a
''' MsgBoxResult into Form1.MsgBoxReply before closing. On activation it copies Form1's TopMost
''' setting, focuses a button and starts TimerFocus. Each timer tick takes focus back from Form1 and
''' refocuses a button. Showing the form runs the layout, and Escape pressed on the form or on any
''' button picks the most negative visible choice.
''' </summary>
Public Class FormMsgBox

    Private Sub FormMsgBox_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        Me.TopMost = Form1.TopMost : FocusOnButtons() : TimerFocus.Start()
    End Sub

    ''' <summary>
    ''' Focuses the first visible button in the order Yes, OK, No, Cancel, but only when no button
    ''' already has focus, so a button the user tabbed to is not overridden on each timer tick.
    ''' </summary>
    Private Sub FocusOnButtons()
        If Not ButtonYes.Focused And Not ButtonOK.Focused And Not ButtonNo.Focused And Not ButtonCancel.Focused Then
            If ButtonYes.Visible Then
                ButtonYes.Focus() : Exit Sub
            ElseIf ButtonOK.Visible Then
                ButtonOK.Focus() : Exit Sub
            ElseIf ButtonNo.Visible Then
                ButtonNo.Focus() : Exit Sub
            ElseIf ButtonCancel.Visible Then
                ButtonCancel.Focus() : Exit Sub
            End If
        End If
    End Sub

    Private Sub TimerFocus_Tick(sender As Object, e As EventArgs) Handles TimerFocus.Tick
        ' If Form1 has taken focus while this box is open, focus is pulled back here.
        If Form1.Focused Then Me.Focus()
        FocusOnButtons()
    End Sub

    Private Sub FormMsgBox_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible Then
            ' Runs the layout whenever the box is shown, so it fits whichever buttons are now
            ' visible even if the form size did not change.
            FormMsgBox_Resize(Nothing, Nothing)
        Else
            ButtonCancel.Focus() : ButtonNo.Focus() : ButtonOK.Focus() : ButtonYes.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Buttons are placed right to left as Cancel, No, Yes, OK. Each sits SpaceX left of the
    ''' nearest visible button already placed, and the rightmost one sits BorderX in from the right
    ''' edge. For example, with Width 400 and 75-wide Cancel and No buttons, Cancel.Left = 400-75-31
    ''' = 294 and No.Left = 294-75-6 = 213.
    ''' </summary>
    Private Sub FormMsgBox_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        Dim BorderX As Integer = 31, SpaceX As Integer = 6, BorderY As Integer = 51
        If ButtonCancel.Visible Then
            ButtonCancel.Left = Me.Width - ButtonCancel.Width - BorderX
            ' CancelButton becomes Cancel if visible, otherwise No if visible. It is never
            ' cleared, so otherwise it keeps its previous value.
            Me.CancelButton = ButtonCancel
        End If

        If ButtonNo.Visible Then
            If ButtonCancel.Visible Then
                ButtonNo.Left = ButtonCancel.Left - ButtonNo.Width - SpaceX
            Else
                ButtonNo.Left = Me.Width - ButtonNo.Width - BorderX
                Me.CancelButton = ButtonNo
            End If
        End If
        If ButtonYes.Visible Then
            If ButtonNo.Visible Then
                ButtonYes.Left = ButtonNo.Left - ButtonYes.Width - SpaceX
            ElseIf ButtonCancel.Visible Then
                ButtonYes.Left = ButtonCancel.Left - ButtonYes.Width - SpaceX
            Else
                ButtonYes.Left = Me.Width - ButtonYes.Width - BorderX
            End If
        End If
        If ButtonOK.Visible Then
            If ButtonYes.Visible Then
                ButtonOK.Left = ButtonYes.Left - ButtonOK.Width - SpaceX
            ElseIf ButtonNo.Visible Then
                ButtonOK.Left = ButtonNo.Left - ButtonOK.Width - SpaceX
            ElseIf ButtonCancel.Visible Then
                ButtonOK.Left = ButtonCancel.Left - ButtonOK.Width - SpaceX
            Else
                ButtonOK.Left = Me.Width - ButtonOK.Width - BorderX
            End If
        End If
        ' All four buttons share one row, BorderY above the form's bottom edge.
        ButtonOK.Top = Me.Height - ButtonOK.Height - BorderY
        ButtonYes.Top = ButtonOK.Top : ButtonNo.Top = ButtonOK.Top : ButtonCancel.Top = ButtonOK.Top
        Me.Refresh()
    End Sub


    Private Sub ButtonOK_Click(sender As Object, e As EventArgs) Handles ButtonOK.Click
        ' The reply is stored before closing, so the caller can read Form1.MsgBoxReply once the
        ' box has closed.
        Form1.MsgBoxReply = MsgBoxResult.Ok : Me.Close()
    End Sub
    Private Sub ButtonYes_Click(sender As Object, e As EventArgs) Handles ButtonYes.Click
        Form1.MsgBoxReply = MsgBoxResult.Yes : Me.Close()
    End Sub
    Private Sub ButtonNo_Click(sender As Object, e As EventArgs) Handles ButtonNo.Click
        Form1.MsgBoxReply = MsgBoxResult.No : Me.Close()
    End Sub
    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click
        Form1.MsgBoxReply = MsgBoxResult.Cancel : Me.Close()
    End Sub

    Private Sub FormMsgBox_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Escape runs the same click code as Cancel, otherwise No, otherwise Yes, otherwise OK,
        ' whichever is first to be visible.
        If e.KeyCode = Keys.Escape Then
            If ButtonCancel.Visible Then
                ButtonCancel_Click(sender, e)
            ElseIf ButtonNo.Visible Then
                ButtonNo_Click(sender, e)
            ElseIf ButtonYes.Visible Then
                ButtonYes_Click(sender, e)
            ElseIf ButtonOK.Visible Then
                ButtonOK_Click(sender, e)
            End If
        End If
    End Sub
    Private Sub ButtonOK_KeyDown(sender As Object, e As KeyEventArgs) Handles ButtonOK.KeyDown
        ' Each button forwards its KeyDown here, so Escape works whichever button has focus.
        FormMsgBox_KeyDown(sender, e)
    End Sub
    Private Sub ButtonYes_KeyDown(sender As Object, e As KeyEventArgs) Handles ButtonYes.KeyDown
        FormMsgBox_KeyDown(sender, e)
    End Sub
    Private Sub ButtonNo_KeyDown(sender As Object, e As KeyEventArgs) Handles ButtonNo.KeyDown
        FormMsgBox_KeyDown(sender, e)
    End Sub
    Private Sub ButtonCancel_KeyDown(sender As Object, e As KeyEventArgs) Handles ButtonCancel.KeyDown
        FormMsgBox_KeyDown(sender, e)
    End Sub

End Class
