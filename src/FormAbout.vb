''' <summary>
''' Implements an about window whose texts follow the language chosen in Form1 (Greek, English or a
''' custom language), and which types a message into a console text box one character at a time.
''' Load sizes the language group box, picks a radio button, and starts the timer. The
''' CheckedChanged handlers then call one of three LanguageIs routines, which set the tooltips,
''' rebuild Message and reset Ticks. The timer reads Message and Ticks on each tick, so a language
''' switch restarts the typing with the new text. Closing stops the timer and resets the same state.
''' </summary>
Public Class FormAbout

    ''' <summary>
    ''' Text typed out by the timer; it is rebuilt by whichever LanguageIs routine ran last.
    ''' </summary>
    Public Message As String
    ''' <summary>
    ''' One-based count of timer ticks since typing began; it is also the index of the next
    ''' character of Message to show.
    ''' </summary>
    Public Ticks As Integer

    Private Sub FormAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If Form1.RadioButtonCustomLanguage.Visible = True Then
            RadioButtonCustomLanguage.Image = Form1.RadioButtonCustomLanguage.Image
            ' Fits the group box to the right edge of the last visible radio button, plus a
            ' 9-pixel margin, and moves the link labels to fixed left positions beside the wider
            ' or narrower box.
            GroupBoxLanguage.Width = RadioButtonCustomLanguage.Left + RadioButtonCustomLanguage.Width + 9
            LinkLabelTorreLor.Left = 186
        Else
            GroupBoxLanguage.Width = RadioButtonEnglish.Left + RadioButtonEnglish.Width + 9
            LinkLabelTorreLor.Left = 160
        End If

        LinkLabelMAMEGr.Left = LinkLabelTorreLor.Left

        If Form1.Language = "Greek" Then
            RadioButtonGreek.Checked = True
        ElseIf Form1.Language = "English" Then
            ' Called directly because setting Checked to a value the button already has raises no
            ' CheckedChanged event, so the English texts would otherwise stay unset.
            LanguageIsEnglish()
            RadioButtonEnglish.Checked = True
        Else
            RadioButtonCustomLanguage.Checked = True
        End If

        TopMost = Form1.TopMost

        ' The timer only starts once the radio button above has caused Message to be built.
        TimerAbout.Start()

    End Sub

    Private Sub LanguageIsGreek()

        Try

            GroupBoxLanguage.Text = "Γλώσσα"
            ToolTipAbout.SetToolTip(RadioButtonGreek, "Ελληνικά")
            ToolTipAbout.SetToolTip(RadioButtonEnglish, "Αγγλικά / English")
            ToolTipAbout.SetToolTip(RadioButtonCustomLanguage, Form1.CustomLanguage)
            ToolTipAbout.SetToolTip(LinkLabelTorreLor, "Visit the TorreLor webpage")
            ToolTipAbout.SetToolTip(LinkLabelMAMEGr, "Visit MAME.GR and the TorreLor forum")
            ToolTipAbout.SetToolTip(ButtonExit, "Έξοδος")

            Message = Form1.Copyright + " " + My.Application.Info.CompanyName + vbCrLf + vbCrLf +
                "Οι arcade πλακέτες συνήθως μοιράζουν τα δεδομένα σε ξεχωριστά chips. " +
                "Το Tile mixer μπορεί να ενώνει ή να διαχωρίζει τα " +
                "αντίστοιχα αρχεία ROM ώστε να μπορείτε να επεξεργαστείτε το ενοποιημένο αρχείο με κάποιον tile ή hex editor." + vbCrLf + vbCrLf +
                "Προγραμματιστής: Alex." + vbCrLf +
                "Λογότυπο: Chris."

            ' Clearing the console and resetting Ticks makes the timer type the new Message from
            ' its first character.
            TextBoxConsole.Text = ""

            Ticks = 0

        Catch ex As Exception

        End Try

    End Sub

    Private Sub LanguageIsEnglish()

        Try

            GroupBoxLanguage.Text = "Language"
            ToolTipAbout.SetToolTip(RadioButtonGreek, "Greek / Ελληνικά")
            ToolTipAbout.SetToolTip(RadioButtonEnglish, "English")
            ToolTipAbout.SetToolTip(RadioButtonCustomLanguage, Form1.CustomLanguage)
            ToolTipAbout.SetToolTip(LinkLabelTorreLor, "Visit TorreLor")
            ToolTipAbout.SetToolTip(LinkLabelMAMEGr, "Visit MAME.GR and the TorreLor forum")
            ToolTipAbout.SetToolTip(ButtonExit, "Exit")

            Message = Form1.Copyright + " " + My.Application.Info.CompanyName + vbCrLf + vbCrLf +
                "Arcade boards usually have their data interleaved in separate chips. " +
                "Tile mixer can join and separate two or more " +
                "ROM files, so that the unified file can be edited with a tile or hex editor." + vbCrLf + vbCrLf +
                "Programmer: Alex." + vbCrLf +
                "Logo: Chris."

            TextBoxConsole.Text = ""

            Ticks = 0

        Catch ex As Exception

        End Try

    End Sub

    Private Sub LanguageIsCustomLanguage()

        Try

            ' Every caption and tooltip is looked up by key in Form1's custom language table, so
            ' this routine adds no text of its own.
            GroupBoxLanguage.Text = Form1.GetCustomLanguageValue("GroupBoxLanguage")
            ToolTipAbout.SetToolTip(RadioButtonGreek, Form1.GetCustomLanguageValue("MenuGreek"))
            ToolTipAbout.SetToolTip(RadioButtonEnglish, Form1.GetCustomLanguageValue("MenuEnglish"))
            ToolTipAbout.SetToolTip(RadioButtonCustomLanguage, Form1.CustomLanguage)
            ToolTipAbout.SetToolTip(LinkLabelTorreLor, Form1.GetCustomLanguageValue("VisitTorreLor"))
            ToolTipAbout.SetToolTip(LinkLabelMAMEGr, Form1.GetCustomLanguageValue("VisitMAMEGR"))
            ToolTipAbout.SetToolTip(ButtonExit, Form1.GetCustomLanguageValue("MenuExit"))

            ' Unlike the fixed languages, this message ends with an extra line that credits the
            ' translator.
            Message = Form1.Copyright + " " + My.Application.Info.CompanyName + vbCrLf + vbCrLf +
                Form1.GetCustomLanguageValue("AboutMessage") + vbCrLf + vbCrLf +
                Form1.GetCustomLanguageValue("Programmer") + ": Alex." + vbCrLf +
                Form1.GetCustomLanguageValue("Logo") + ": Chris." + vbCrLf +
                Form1.GetCustomLanguageValue("TranslationTo") + ": " + Form1.GetCustomLanguageValue("Translator") + "."

            TextBoxConsole.Text = ""

            Ticks = 0

        Catch ex As Exception

        End Try

    End Sub

    Private Sub RadioButtonGreek_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonGreek.CheckedChanged
        If RadioButtonGreek.Checked = True Then
            LanguageIsGreek()
        End If
    End Sub

    Private Sub RadioButtonEnglish_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonEnglish.CheckedChanged
        If RadioButtonEnglish.Checked = True Then
            LanguageIsEnglish()
        End If
    End Sub

    Private Sub RadioButtonCustomLanguage_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonCustomLanguage.CheckedChanged
        If RadioButtonCustomLanguage.Checked = True Then
            LanguageIsCustomLanguage()
        End If
    End Sub

    Private Sub ButtonExit_Click(sender As Object, e As EventArgs) Handles ButtonExit.Click
        Close()
    End Sub

    Private Sub LinkLabelTorreLor_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelTorreLor.LinkClicked
        Dim psi As System.Diagnostics.ProcessStartInfo
        psi = New System.Diagnostics.ProcessStartInfo()
        With psi
            ' The label's own text is used as the host, so changing that text changes where the
            ' link goes.
            .FileName = "https://" + LinkLabelTorreLor.Text
            ' Shell execution is needed so the URL opens in the default browser rather than being
            ' started as an executable file.
            .UseShellExecute = True
        End With
        System.Diagnostics.Process.Start(psi)
    End Sub

    Private Sub LinkLabelMAMEGr_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelMAMEGr.LinkClicked
        Dim psi As System.Diagnostics.ProcessStartInfo
        psi = New System.Diagnostics.ProcessStartInfo()
        With psi
            .FileName = "https://mame.gr/forum/viewforum.php?f=11"
            .UseShellExecute = True
        End With
        System.Diagnostics.Process.Start(psi)
    End Sub

    Private Sub TimerAbout_Tick(sender As Object, e As EventArgs) Handles TimerAbout.Tick

        'TEXT
        Ticks += 1
        ' Mid is one-based, so ticks 1 to Len(Message) show each character once. For a
        ' 100-character message, ticks 1–100 type the text, and ticks 101–219 add nothing.
        If Ticks <= Len(Message) Then
            TextBoxConsole.Text += Mid(Message, Ticks, 1)
        End If

        'CLEAR AFTER A PAUSE
        If Ticks = Len(Message) + 120 Then
            ' At tick Len(Message)+120 (220 in the 100-character example), the console is cleared
            ' and Ticks returns to 0, so the next tick starts typing again. If Message is Nothing,
            ' Len gives 0 and only the clearing at tick 120 happens.
            TextBoxConsole.Text = ""
            Ticks = 0
        End If

        'SCROLL TO END
        TextBoxConsole.SelectionStart = TextBoxConsole.Text.Length
        ' Moving the caret to the end and scrolling keeps the newest character in view as the text
        ' grows past the box.
        TextBoxConsole.SelectionLength = 0
        TextBoxConsole.ScrollToCaret()

    End Sub

    Private Sub FormAbout_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Stopping the timer and resetting the text and counter means that, if this instance is
        ' shown again, typing starts from the beginning.
        TimerAbout.Stop()
        TextBoxConsole.Text = ""
        Ticks = 0
    End Sub

End Class
