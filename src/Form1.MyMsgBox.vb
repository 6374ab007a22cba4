' Shows a modal custom message dialog on FormMsgBox and resets the shared MsgBoxReply field to -1
' at the start of each call. The caller's prompt, message kind and button set are trimmed and
' lower-cased, and the button set is reordered into one canonical spelling. That result then
' decides which of four buttons are visible, the dialog's minimum width, a default title and the
' icon. The dialog opens only when the prompt is non-empty and both the button set and the kind
' are recognized. Language selects Greek, English or GetCustomLanguageValue lookups for the title
' and button captions.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prompt, Type and Buttons are ByRef, so a caller passing variables gets them back trimmed and
    ''' lower-cased, with Buttons reordered and either of them cleared to "" when unrecognized.
    ''' Title is ByVal, so the caller's title is never altered.
    ''' </summary>
    Public Sub MyMsgBox(ByRef Prompt As String, ByRef Type As String, ByRef Buttons As String, Optional ByVal Title As String = "")
        ' Cleared before any early exit, so a caller reading MsgBoxReply after a rejected call
        ' sees -1 rather than the answer from a previous dialog.
        MsgBoxReply = -1
        Prompt = Trim(Prompt)
        ' Lower-casing here makes every later Select Case on Type and Buttons case-insensitive, so
        ' "Error" and "ERROR" both match "error".
        Type = LCase(Trim(Type))
        Buttons = LCase(Trim(Buttons))
        Title = Trim(Title)
        ' Each reordering of distinct button names is mapped to the one spelling the Select Case
        ' below accepts, always in the order ok, yes, no, cancel. For example, "NoYes" becomes
        ' "noyes" and then "yesno". Repeated names such as "okok" are not mapped and end up in
        ' Case Else.
        If Buttons = "yesok" Then Buttons = "okyes"
        If Buttons = "nook" Then Buttons = "okno"
        If Buttons = "cancelok" Then Buttons = "okcancel"
        If Buttons = "noyes" Then Buttons = "yesno"
        If Buttons = "cancelyes" Then Buttons = "yescancel"
        If Buttons = "cancelno" Then Buttons = "nocancel"
        If Buttons = "oknoyes" Then Buttons = "okyesno"
        If Buttons = "yesokno" Then Buttons = "okyesno"
        If Buttons = "yesnook" Then Buttons = "okyesno"
        If Buttons = "nookyes" Then Buttons = "okyesno"
        If Buttons = "noyesok" Then Buttons = "okyesno"
        If Buttons = "okcancelyes" Then Buttons = "okyescancel"
        If Buttons = "yesokcancel" Then Buttons = "okyescancel"
        If Buttons = "yescancelok" Then Buttons = "okyescancel"
        If Buttons = "cancelokyes" Then Buttons = "okyescancel"
        If Buttons = "cancelyesok" Then Buttons = "okyescancel"
        If Buttons = "okcancelno" Then Buttons = "oknocancel"
        If Buttons = "nookcancel" Then Buttons = "oknocancel"
        If Buttons = "nocancelok" Then Buttons = "oknocancel"
        If Buttons = "cancelokno" Then Buttons = "oknocancel"
        If Buttons = "cancelnook" Then Buttons = "oknocancel"
        If Buttons = "yescancelno" Then Buttons = "yesnocancel"
        If Buttons = "noyescancel" Then Buttons = "yesnocancel"
        If Buttons = "nocancelyes" Then Buttons = "yesnocancel"
        If Buttons = "cancelyesno" Then Buttons = "yesnocancel"
        If Buttons = "cancelnoyes" Then Buttons = "yesnocancel"
        If Buttons = "okyescancelno" Then Buttons = "okyesnocancel"
        If Buttons = "oknoyescancel" Then Buttons = "okyesnocancel"
        If Buttons = "oknocancelyes" Then Buttons = "okyesnocancel"
        If Buttons = "okcancelyesno" Then Buttons = "okyesnocancel"
        If Buttons = "okcancelnoyes" Then Buttons = "okyesnocancel"
        If Buttons = "yesoknocancel" Then Buttons = "okyesnocancel"
        If Buttons = "yesokcancelno" Then Buttons = "okyesnocancel"
        If Buttons = "yesnookcancel" Then Buttons = "okyesnocancel"
        If Buttons = "yesnocancelok" Then Buttons = "okyesnocancel"
        If Buttons = "yescancelokno" Then Buttons = "okyesnocancel"
        If Buttons = "yescancelnook" Then Buttons = "okyesnocancel"
        If Buttons = "nookyescancel" Then Buttons = "okyesnocancel"
        If Buttons = "nookcancelyes" Then Buttons = "okyesnocancel"
        If Buttons = "noyesokcancel" Then Buttons = "okyesnocancel"
        If Buttons = "noyescancelok" Then Buttons = "okyesnocancel"
        If Buttons = "nocancelokyes" Then Buttons = "okyesnocancel"
        If Buttons = "nocancelyesok" Then Buttons = "okyesnocancel"
        If Buttons = "cancelokyesno" Then Buttons = "okyesnocancel"
        If Buttons = "canceloknoyes" Then Buttons = "okyesnocancel"
        If Buttons = "cancelyesokno" Then Buttons = "okyesnocancel"
        If Buttons = "cancelyesnook" Then Buttons = "okyesnocancel"
        If Buttons = "cancelnookyes" Then Buttons = "okyesnocancel"
        If Buttons = "cancelnoyesok" Then Buttons = "okyesnocancel"

        'Buttons
        Dim ButtonSelected As Integer
        ' Each set can also be given as a numeric code from "1" to "15". ButtonSelected records
        ' how many buttons end up visible, and the width calculation below uses that count.
        Select Case Buttons
            Case "1", "ok"
                FormMsgBox.ButtonOK.Visible = True
                FormMsgBox.ButtonYes.Visible = False
                FormMsgBox.ButtonNo.Visible = False
                FormMsgBox.ButtonCancel.Visible = False
                ButtonSelected = 1
            Case "2", "yes"
                FormMsgBox.ButtonOK.Visible = False
                FormMsgBox.ButtonYes.Visible = True
                FormMsgBox.ButtonNo.Visible = False
                FormMsgBox.ButtonCancel.Visible = False
                ButtonSelected = 1
            Case "3", "no"
                FormMsgBox.ButtonOK.Visible = False
                FormMsgBox.ButtonYes.Visible = False
                FormMsgBox.ButtonNo.Visible = True
                FormMsgBox.ButtonCancel.Visible = False
                ButtonSelected = 1
            Case "4", "cancel"
                FormMsgBox.ButtonOK.Visible = False
                FormMsgBox.ButtonYes.Visible = False
                FormMsgBox.ButtonNo.Visible = False
                FormMsgBox.ButtonCancel.Visible = True
                ButtonSelected = 1
            Case "5", "okyes"
                FormMsgBox.ButtonOK.Visible = True
                FormMsgBox.ButtonYes.Visible = True
                FormMsgBox.ButtonNo.Visible = False
                FormMsgBox.ButtonCancel.Visible = False
                ButtonSelected = 2
            Case "6", "okno"
                FormMsgBox.ButtonOK.Visible = True
                FormMsgBox.ButtonYes.Visible = False
                FormMsgBox.ButtonNo.Visible = True
                FormMsgBox.ButtonCancel.Visible = False
                ButtonSelected = 2
            Case "7", "okcancel"
                FormMsgBox.ButtonOK.Visible = True
                FormMsgBox.ButtonYes.Visible = False
                FormMsgBox.ButtonNo.Visible = False
                FormMsgBox.ButtonCancel.Visible = True
                ButtonSelected = 2
            Case "8", "yesno"
                FormMsgBox.ButtonOK.Visible = False
                FormMsgBox.ButtonYes.Visible = True
                FormMsgBox.ButtonNo.Visible = True
                FormMsgBox.ButtonCancel.Visible = False
                ButtonSelected = 2
            Case "9", "yescancel"
                FormMsgBox.ButtonOK.Visible = False
                FormMsgBox.ButtonYes.Visible = True
                FormMsgBox.ButtonNo.Visible = False
                FormMsgBox.ButtonCancel.Visible = True
                ButtonSelected = 2
            Case "10", "nocancel"
                FormMsgBox.ButtonOK.Visible = False
                FormMsgBox.ButtonYes.Visible = False
                FormMsgBox.ButtonNo.Visible = True
                FormMsgBox.ButtonCancel.Visible = True
                ButtonSelected = 2
            Case "11", "okyesno"
                FormMsgBox.ButtonOK.Visible = True
                FormMsgBox.ButtonYes.Visible = True
                FormMsgBox.ButtonNo.Visible = True
                FormMsgBox.ButtonCancel.Visible = False
                ButtonSelected = 3
            Case "12", "okyescancel"
                FormMsgBox.ButtonOK.Visible = True
                FormMsgBox.ButtonYes.Visible = True
                FormMsgBox.ButtonNo.Visible = False
                FormMsgBox.ButtonCancel.Visible = True
                ButtonSelected = 3
            Case "13", "oknocancel"
                FormMsgBox.ButtonOK.Visible = True
                FormMsgBox.ButtonYes.Visible = False
                FormMsgBox.ButtonNo.Visible = True
                FormMsgBox.ButtonCancel.Visible = True
                ButtonSelected = 3
            Case "14", "yesnocancel"
                FormMsgBox.ButtonOK.Visible = False
                FormMsgBox.ButtonYes.Visible = True
                FormMsgBox.ButtonNo.Visible = True
                FormMsgBox.ButtonCancel.Visible = True
                ButtonSelected = 3
            Case "15", "okyesnocancel"
                FormMsgBox.ButtonOK.Visible = True
                FormMsgBox.ButtonYes.Visible = True
                FormMsgBox.ButtonNo.Visible = True
                FormMsgBox.ButtonCancel.Visible = True
                ButtonSelected = 4
            Case Else
                ' Clearing Buttons for an unknown set is what later stops the dialog from being
                ' shown at all.
                Buttons = ""
                ButtonSelected = 0
        End Select
        ' The full four-button minimum width of 348 shrinks by one button slot, the button's width
        ' plus a 6-pixel gap, for each button that is hidden. For example, with ButtonOK.Width 75
        ' and two buttons, the minimum width is 348 - 2 * 81 = 186. Setting MinimumSize before
        ' Width is assigned below makes it the floor for that width.
        Select Case ButtonSelected
            Case 1
                FormMsgBox.MinimumSize = New System.Drawing.Size(348 - 3 * (6 + FormMsgBox.ButtonOK.Width), FormMsgBox.MinimumSize.Height)
            Case 2
                FormMsgBox.MinimumSize = New System.Drawing.Size(348 - 2 * (6 + FormMsgBox.ButtonOK.Width), FormMsgBox.MinimumSize.Height)
            Case 3
                FormMsgBox.MinimumSize = New System.Drawing.Size(348 - (6 + FormMsgBox.ButtonOK.Width), FormMsgBox.MinimumSize.Height)
            Case 4
                FormMsgBox.MinimumSize = New System.Drawing.Size(348, FormMsgBox.MinimumSize.Height)
            Case Else
                FormMsgBox.MinimumSize = New System.Drawing.Size(348, FormMsgBox.MinimumSize.Height)
        End Select

        'Title
        If Title = "" Then
            ' A default title is filled in only when the caller gave none. An unrecognized Type
            ' leaves Title as "", but Type is then cleared below, so nothing is shown anyway.
            If Language = "Greek" Then
                Select Case Type
                    Case "error"
                        Title = "Σφάλμα"
                    Case "warning"
                        Title = "Προειδοποίηση"
                    Case "attention"
                        Title = "Προσοχή"
                    Case "question"
                        Title = "Ερώτηση"
                    Case "confirmation"
                        Title = "Επιβεβαίωση"
                    Case "info", "information"
                        Title = "Πληροφόρηση"
                End Select
            ElseIf Language = "English" Then
                Select Case Type
                    Case "error"
                        Title = "Error"
                    Case "warning"
                        Title = "Warning"
                    Case "attention"
                        Title = "Attention"
                    Case "question"
                        Title = "Question"
                    Case "confirmation"
                        Title = "Confirmation"
                    Case "info", "information"
                        Title = "Information"
                End Select
            Else
                ' Any language other than Greek or English looks up the title through
                ' GetCustomLanguageValue, using the English word as the key.
                Select Case Type
                    Case "error"
                        Title = GetCustomLanguageValue("Error")
                    Case "warning"
                        Title = GetCustomLanguageValue("Warning")
                    Case "attention"
                        Title = GetCustomLanguageValue("Attention")
                    Case "question"
                        Title = GetCustomLanguageValue("Question")
                    Case "confirmation"
                        Title = GetCustomLanguageValue("Confirmation")
                    Case "info", "information"
                        Title = GetCustomLanguageValue("Information")
                End Select
            End If
        End If

        'Type
        Select Case Type
            ' The icon is copied from the dialog's template picture boxes. "attention" reuses the
            ' warning image and "confirmation" reuses the question image.
            Case "error"
                FormMsgBox.PictureBoxIcon.Image = FormMsgBox.PictureBoxError.Image
            Case "warning"
                FormMsgBox.PictureBoxIcon.Image = FormMsgBox.PictureBoxWarning.Image
            Case "attention"
                FormMsgBox.PictureBoxIcon.Image = FormMsgBox.PictureBoxWarning.Image
            Case "question", "confirmation"
                FormMsgBox.PictureBoxIcon.Image = FormMsgBox.PictureBoxQuestion.Image
            Case "info", "information"
                FormMsgBox.PictureBoxIcon.Image = FormMsgBox.PictureBoxInfo.Image
            Case Else
                ' An unknown kind is cleared so that the display condition below fails and no
                ' dialog appears.
                Type = ""
        End Select

        'Show
        If Prompt <> "" And Buttons <> "" And Type <> "" Then

            'Prompt & start position
            FormMsgBox.Message.Text = Prompt
            ' The prompt text is placed before any sizing, so the geometry below is computed from
            ' the message label's size at that point.
            FormMsgBox.Text = Title
            ' Vertically centres the icon on the message. For example, with Message.Top 20,
            ' Message.Height 40 and an icon height of 32, Top is 20 + 20 - 16 = 24.
            FormMsgBox.PictureBoxIcon.Top = FormMsgBox.Message.Top + Math.Round(FormMsgBox.Message.Height / 2) - Math.Round(FormMsgBox.PictureBoxIcon.Height / 2)
            ' Uses the message's top offset as both the top and bottom margin, plus 60 more. For
            ' example, Top 20 and Height 40 give 2 * 20 + 40 + 60 = 140. The width is the
            ' message's right edge plus 20, and it is raised to the MinimumSize width if it is
            ' smaller.
            FormMsgBox.Height = 2 * FormMsgBox.Message.Top + FormMsgBox.Message.Height + 60
            FormMsgBox.Width = FormMsgBox.Message.Left + FormMsgBox.Message.Width + 20

            'Language of buttons
            If Language = "Greek" Then
                ' Only the Yes, No and Cancel captions are localized. The OK button keeps whatever
                ' caption the form already has.
                FormMsgBox.ButtonYes.Text = "Ναι"
                FormMsgBox.ButtonNo.Text = "Όχι"
                FormMsgBox.ButtonCancel.Text = "Άκυρο"
            ElseIf Language = "English" Then
                FormMsgBox.ButtonYes.Text = "Yes"
                FormMsgBox.ButtonNo.Text = "No"
                FormMsgBox.ButtonCancel.Text = "Cancel"
            Else
                FormMsgBox.ButtonYes.Text = GetCustomLanguageValue("Yes")
                FormMsgBox.ButtonNo.Text = GetCustomLanguageValue("No")
                FormMsgBox.ButtonCancel.Text = GetCustomLanguageValue("Cancel")
            End If

            'Show ===========================================================================================================
            If FormMsgBox.Visible = False Then
                ' ShowDialog blocks until the dialog closes, so the caller can read MsgBoxReply as
                ' soon as MyMsgBox returns. The Visible check matters because calling ShowDialog
                ' on a form that is already visible throws InvalidOperationException.
                FormMsgBox.ShowDialog()
            Else
                If Language = "Greek" Then
                    ' When the dialog is still open, for example if MyMsgBox is reached again
                    ' while it is showing, the new prompt is reported in quotes (Chr(34)) in a
                    ' standard MsgBox. The new prompt is never shown in FormMsgBox, and
                    ' MsgBoxReply stays at -1.
                    MsgBox("Επρόκειτο να εμφανιστεί το παρακάτω μήνυμα, αλλά το παράθυρο μηνυμάτων είναι ακόμη ενεργό:" & vbCrLf & Chr(34) & Prompt & Chr(34), vbOKOnly, "Σφάλμα")
                ElseIf Language = "English" Then
                    MsgBox("The following message was to be shown, but the message window is still active:" & vbCrLf & Chr(34) & Prompt & Chr(34), vbOKOnly, "Error")
                Else
                    ' For a custom language the colon is added in code, whereas the Greek and
                    ' English texts already end with one.
                    MsgBox(GetCustomLanguageValue("FollowingMessage") & ":" & vbCrLf & Chr(34) & Prompt & Chr(34), vbOKOnly, GetCustomLanguageValue("Error"))
                End If
            End If
        End If
    End Sub

End Class
