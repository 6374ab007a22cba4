' Provides the form's recent-file menu handlers, tip display, the what's-new text and the sync
' between settings checkboxes and menu items. RegisterTipsAndTricks fills three parallel tip
' arrays: Greek, English and the custom language. It also writes one registry "Counter" value per
' tip index. ShowTipsAndTricks picks a random index whose counter is not "1", prints that tip in
' the current language and marks it. ResetTipsAndTricksCounters clears every counter once all are
' marked, so the tips cycle. The checkbox handlers share AlreadyChangingFlag with the rest of the
' form to stop mirrored changes from echoing back.
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Menu captions are expected to look like "N. path". InStr gives the 1-based position of ". ",
    ''' and Mid starts two characters later to leave just the path. For "3. C:\x.tmfs", InStr
    ''' returns 2 and Mid starts at 4, giving "C:\x.tmfs". If the caption has no ". ", InStr returns
    ''' 0 and Mid starts at 2, so only the first character is dropped.
    ''' </summary>
    Private Sub MenuRecentFileSelection3_Click(sender As Object, e As EventArgs) Handles MenuRecentFileSelection3.Click

        LoadFileSelections(Mid(MenuRecentFileSelection3.Text, InStr(MenuRecentFileSelection3.Text, ". ") + 2))

    End Sub

    ''' <summary>
    ''' This handler and the ones below for items 5 to 20 repeat the same caption-to-path
    ''' extraction, each on its own menu item.
    ''' </summary>
    Private Sub MenuRecentFileSelection4_Click(sender As Object, e As EventArgs) Handles MenuRecentFileSelection4.Click

        LoadFileSelections(Mid(MenuRecentFileSelection4.Text, InStr(MenuRecentFileSelection4.Text, ". ") + 2))

    End Sub

    Private Sub MenuRecentFileSelection5_Click(sender As Object, e As EventArgs) Handles MenuRecentFileSelection5.Click

        LoadFileSelections(Mid(MenuRecentFileSelection5.Text, InStr(MenuRecentFileSelection5.Text, ". ") + 2))

    End Sub

    Private Sub MenuRecentFileSelection6_Click(sender As Object, e As EventArgs) Handles MenuRecentFileSelection6.Click

        LoadFileSelections(Mid(MenuRecentFileSelection6.Text, InStr(MenuRecentFileSelection6.Text, ". ") + 2))

    End Sub

    Private Sub MenuRecentFileSelection7_Click(sender As Object, e As EventArgs) Handles MenuRecentFileSelection7.Click

        LoadFileSelections(Mid(MenuRecentFileSelection7.Text, InStr(MenuRecentFileSelection7.Text, ". ") + 2))

    End Sub

    Private Sub MenuRecentFileSelection8_Click(sender As Object, e As EventArgs) Handles MenuRecentFileSelection8.Click

        LoadFileSelections(Mid(MenuRecentFileSelection8.Text, InStr(MenuRecentFileSelection8.Text, ". ") + 2))

    End Sub

    Private Sub MenuRecentFileSelection9_Click(sender As Object, e As EventArgs) Handles MenuRecentFileSelection9.Click

        LoadFileSelections(Mid(MenuRecentFileSelection9.Text, InStr(MenuRecentFileSelection9.Text, ". ") + 2))

    End Sub

    Private Sub MenuRecentFileSelection10_Click(sender As Object, e As EventArgs) Handles MenuRecentFileSelection10.Click

        LoadFileSelections(Mid(MenuRecentFileSelection10.Text, InStr(MenuRecentFileSelection10.Text, ". ") + 2))

    End Sub

    Private Sub MenuRecentFileSelection11_Click(sender As Object, e As EventArgs) Handles MenuRecentFileSelection11.Click

        LoadFileSelections(Mid(MenuRecentFileSelection11.Text, InStr(MenuRecentFileSelection11.Text, ". ") + 2))

    End Sub

    Private Sub MenuRecentFileSelection12_Click(sender As Object, e As EventArgs) Handles MenuRecentFileSelection12.Click

        LoadFileSelections(Mid(MenuRecentFileSelection12.Text, InStr(MenuRecentFileSelection12.Text, ". ") + 2))

    End Sub

    Private Sub MenuRecentFileSelection13_Click(sender As Object, e As EventArgs) Handles MenuRecentFileSelection13.Click

        LoadFileSelections(Mid(MenuRecentFileSelection13.Text, InStr(MenuRecentFileSelection13.Text, ". ") + 2))

    End Sub

    Private Sub MenuRecentFileSelection14_Click(sender As Object, e As EventArgs) Handles MenuRecentFileSelection14.Click

        LoadFileSelections(Mid(MenuRecentFileSelection14.Text, InStr(MenuRecentFileSelection14.Text, ". ") + 2))

    End Sub

    Private Sub MenuRecentFileSelection15_Click(sender As Object, e As EventArgs) Handles MenuRecentFileSelection15.Click

        LoadFileSelections(Mid(MenuRecentFileSelection15.Text, InStr(MenuRecentFileSelection15.Text, ". ") + 2))

    End Sub

    Private Sub MenuRecentFileSelection16_Click(sender As Object, e As EventArgs) Handles MenuRecentFileSelection16.Click

        LoadFileSelections(Mid(MenuRecentFileSelection16.Text, InStr(MenuRecentFileSelection16.Text, ". ") + 2))

    End Sub

    Private Sub MenuRecentFileSelection17_Click(sender As Object, e As EventArgs) Handles MenuRecentFileSelection17.Click

        LoadFileSelections(Mid(MenuRecentFileSelection17.Text, InStr(MenuRecentFileSelection17.Text, ". ") + 2))

    End Sub

    Private Sub MenuRecentFileSelection18_Click(sender As Object, e As EventArgs) Handles MenuRecentFileSelection18.Click

        LoadFileSelections(Mid(MenuRecentFileSelection18.Text, InStr(MenuRecentFileSelection18.Text, ". ") + 2))

    End Sub

    Private Sub MenuRecentFileSelection19_Click(sender As Object, e As EventArgs) Handles MenuRecentFileSelection19.Click

        LoadFileSelections(Mid(MenuRecentFileSelection19.Text, InStr(MenuRecentFileSelection19.Text, ". ") + 2))

    End Sub

    Private Sub MenuRecentFileSelection20_Click(sender As Object, e As EventArgs) Handles MenuRecentFileSelection20.Click

        LoadFileSelections(Mid(MenuRecentFileSelection20.Text, InStr(MenuRecentFileSelection20.Text, ". ") + 2))

    End Sub

    ''' <summary>
    ''' Enter in the command box runs the command without the user moving to the button.
    ''' </summary>
    Private Sub TextBoxExternalCommand_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxExternalCommand.KeyDown

        'Handles Enter key.
        If e.KeyCode = Keys.Enter Then

            ' Reuses the button's handler so Enter and a click follow the same path. Both sender
            ' and e are passed as Nothing.
            ButtonRunExternalCommand_Click(Nothing, Nothing)

        End If

    End Sub

    ''' <summary>
    ''' The button and the menu item both go through ShowTipsAndTricks, so they share the same
    ''' random choice and registry bookkeeping.
    ''' </summary>
    Private Sub ButtonTipsAndTricks_Click(sender As Object, e As EventArgs) Handles ButtonTipsAndTricks.Click

        ShowTipsAndTricks()

    End Sub

    Private Sub MenuTipsAndTricks_Click(sender As Object, e As EventArgs) Handles MenuTipsAndTricks.Click

        ShowTipsAndTricks()

    End Sub

    ''' <summary>
    ''' Picks a random tip that has not been shown in the current cycle, prints it in yellow and
    ''' records it as shown in the registry. Tip indexes are the registry subkey names, so the index
    ''' chosen here must mean the same tip in every language array.
    ''' </summary>
    Private Sub ShowTipsAndTricks()

        Dim i As Integer
        ' Starts as "1" so the loop below draws at least once.
        Dim CurrentCounterValue As String = "1"
        Dim RandomPicker As New Random()

        'Avoids mirrorning three tips each time.
        ResetTipsAndTricksCounters()

        ' Redraws until the chosen tip's counter is anything other than "1". The reset just before
        ' it guarantees some counter is not "1" when all were marked, so the loop can end.
        ' RandomPicker.Next(0, Length) excludes its upper bound, so with the nine Greek tips i
        ' ranges from 0 to 8. That range is also valid for the English array, which holds nine
        ' tips too.
        Do While CurrentCounterValue = "1"

            Randomize()

            'Generates random integer between 0 and the tips array's size (same size as English tips).
            i = RandomPicker.Next(0, TipsGreek.Length)

            Try

                ' Each tip has its own subkey named by its index. If the subkey exists but has no
                ' Counter value, the default "0" comes back. If the subkey does not exist, Nothing
                ' comes back, which VB compares as an empty string, so it also ends the loop.
                CurrentCounterValue = Registry.GetValue(RegistryPathTipsAndTricks & "\" & i, "Counter", "0")

            Catch ex As Exception

                ' An unreadable counter counts as unshown, so a registry failure cannot trap the
                ' loop.
                CurrentCounterValue = "0"

            End Try

        Loop

        ' Any language other than Greek or English uses the custom array. That array is filled
        ' from keys Tip1 to TipN, where N is the English tip count, so it lines up with the same
        ' index i.
        If Language = "Greek" Then

            AppendToConsole(TipsGreek(i), "Yellow", False)

        ElseIf Language = "English" Then

            AppendToConsole(TipsEnglish(i), "Yellow", False)

        Else

            AppendToConsole(TipsCustomLanguage(i), "Yellow", False)

        End If

        Try

            ' Marks the tip as shown for this cycle. A failed write is ignored, which means the
            ' same tip can be drawn again later.
            Registry.SetValue(RegistryPathTipsAndTricks & "\" & i, "Counter", "1")

        Catch ex As Exception

        End Try

        ' Runs again after marking, so if this was the last unshown tip all counters are cleared
        ' at once. The next call then starts a fresh cycle.
        ResetTipsAndTricksCounters()

    End Sub

    ''' <summary>
    ''' Clears every tip counter only when none of them reads exactly "0". Any other value,
    ''' including a missing subkey, counts as shown for this check.
    ''' </summary>
    Private Sub ResetTipsAndTricksCounters()

        'Avoids mirrorning three tips each time.

        Dim i As Integer
        Dim CurrentCounterValue As String
        ' Assumes everything was shown until a "0" is found.
        Dim AllTipsShownFlag As Boolean = True

        'If all tips have been shown, reset counter for all tips.
        For i = 0 To TipsGreek.Length - 1

            Try

                CurrentCounterValue = Registry.GetValue(RegistryPathTipsAndTricks & "\" & i, "Counter", "0")

            Catch ex As Exception

                CurrentCounterValue = "0"

            End Try

            If CurrentCounterValue = "0" Then

                AllTipsShownFlag = False
                ' One unshown tip is enough to keep the current cycle, so the scan stops early.
                Exit For

            End If

        Next

        If AllTipsShownFlag Then

            ' Writes "0" to every index, which also creates any subkey that was missing.
            For i = 0 To TipsGreek.Length - 1

                Try

                    Registry.SetValue(RegistryPathTipsAndTricks & "\" & i, "Counter", "0")

                Catch ex As Exception

                End Try

            Next

        End If

    End Sub

    ''' <summary>
    ''' Builds the tip arrays in index order, then rewrites every counter. The order of the Add
    ''' calls defines each tip's index, so the Greek and English lists must stay in the same order
    ''' and count. Otherwise the registry counters and the custom-language keys would point at
    ''' different tips.
    ''' </summary>
    Private Sub RegisterTipsAndTricks()

        'Registers the tips and tricks.

        Dim i As Integer
        Dim TipBaseText As String
        Dim CurrentCounterValue As String

        ' ReDim to a single empty slot gives AddTipGreek its empty-array marker, so the first tip
        ' fills index 0 instead of being appended after it.
        ReDim TipsGreek(0)

        'Greek tips.
        TipBaseText = "Συμβουλή: " & vbCrLf

        ' Chr(34) inserts a double quote around each section name in the text.
        AddTipGreek(TipBaseText & "Μπορείτε να αποκρύπτετε τις ενότητες " & Chr(34) & "Ρυθμίσεις" & Chr(34) &
        ", " & Chr(34) & "Αρχεία ROM" & Chr(34) &
        ", " & Chr(34) & "Ενοποιημένο αρχείο ROM" & Chr(34) &
        ", " & Chr(34) & "Αρχείο ZIP" & Chr(34) & " και " & Chr(34) & "Εξωτερική εντολή" & Chr(34) & " πατώντας στο κουμπάκι [-] και να τις εμφανίζετε πατώντας στο κουμπάκι [+] (ή πατώντας επάνω στα ονόματά τους).")
        AddTipGreek(TipBaseText & "Μπορείτε να βλέπετε τον λόγο που κάποιο κουμπί είναι απενεργοποιημένο στην μπάρα πληροφοριών κουμπιών στο κάτω μέρος τού παραθύρου, εάν μετακινήσετε τον δείκτη τού ποντικιού επάνω του. Μπορείτε να εμφανίζετε και να αποκρύπτετε αυτές τις πληροφορίες, μέσω ρύθμισης.")
        AddTipGreek(TipBaseText & "Μπορείτε να ορίζετε διαφορετικά χρώματα στα διάφορα πεδία επιλογών ανά αρχεία, ώστε να τα συσχετίζετε με διαφορετικά σετ αρχείων. Ανάλογα με ρύθμιση, μπορείτε να αποθηκεύετε τα χρώματα στα αρχεία επιλογών αρχείων, ώστε να τα βλέπετε κάθε φορά που δουλεύετε με τα ίδια αρχεία.")
        AddTipGreek(TipBaseText & "Εάν θέλετε, μπορείτε να αλλάξετε τις ρυθμίσεις για επιβεβαίωση πριν την αντικατάσταση διάφορων αρχείων, ώστε να εξοικονομείτε χρόνο.")
        AddTipGreek(TipBaseText & "Μπορείτε να αποθηκεύετε το σύνολο των επιλογών σε αρχεία επιλογών αρχείων (.tmfs) ώστε να τα φορτώνετε εύκολα και άμεσα. Ανάλογα με ρύθμιση, το πιο πρόσφατο αρχείο θα φορτώνεται αυτόματα κατά την έναρξη.")
        AddTipGreek(TipBaseText & "Μπορείτε να συνενώσετε τα κουμπιά " & Chr(34) & "Διαχωρισμός τού ενοποιημένου αρχείου" & Chr(34) & ", " & Chr(34) & "Προσθήκη των αρχείων ROM στο αρχείο ZIP" & Chr(34) & " και " & Chr(34) & "Εκτέλεση της εξωτερικής εντολής" & Chr(34) & " ώστε να επιταχύνετε την εργασία σας. Οι διαδικασίες θα εκτελούνται διαδοχικά αυτομάτως.")
        AddTipGreek(TipBaseText & "Μπορείτε να επιλέγετε αρχεία κάνοντας μεταφορά και απόθεση στην λίστα αρχείων ROM, στα πεδία ενοποιημένου αρχείου και αρχείου ZIP, καθώς και στο πεδίο εξωτερικής εντολής.")
        AddTipGreek(TipBaseText & "Εάν ενώσετε δύο αρχεία ROM ώστε να επεξεργαστείτε το κείμενο με κάποιον hex editor αλλά βλέπετε τα γράμματα αντεστραμμένα ανά δύο, δοκιμάστε να ενώσετε τα αρχικά αρχεία ROM με ανάποδη σειρά.")

        ' Ninth and last Greek tip, so the Greek array ends with length 9.
        AddTipGreek(TipBaseText & "Ανοίξτε την βοήθεια του προγράμματος και διαβάστε την. Εάν πρόκαιται να ασχοληθείτε με ROM hacking, θα χρειαστείτε πολύ υπομονή εξ' ορισμού.")

        'English tips.
        ReDim TipsEnglish(0)

        ' Resetting the header prevents the Greek prefix from leaking into the English tips.
        TipBaseText = "Tip: " & vbCrLf

        ' The English tips follow the same order as the Greek ones, one for one, so index i names
        ' the same tip in both languages.
        AddTipEnglish(TipBaseText & "You can hide sections " & Chr(34) & "Settings" & Chr(34) &
        ", " & Chr(34) & "ROM files" & Chr(34) &
        ", " & Chr(34) & "Unified ROM" & Chr(34) &
        ", " & Chr(34) & "ZIP file" & Chr(34) & " and " & Chr(34) & "External command" & Chr(34) & " by clicking on [-] and reveal them again by clicking on [+] (or by double clicking on the sections names).")
        AddTipEnglish(TipBaseText & "You can see the reason why a button is disabled, on the button information toolbar at the botton ofthe window, if you move the mouse pointer on the button. " & "You can show or hide the button information toolbar with a setting.")
        AddTipEnglish(TipBaseText & "You can set different colors on the various file selections fields, so you associate them with different sets of files. Depending on a setting, you can save the colos in the file selections files, so you see them every time you work with the same files. The different procedures will be executed sequentially automatically.")
        AddTipEnglish(TipBaseText & "If you are confident, you can uncheck the settings for confirmation before overwiting various files, to save time.")
        AddTipEnglish(TipBaseText & "You can save all file selections in file selections files (.tmfs), so you can load them quickly. Depending on a setting, the most recent file will be loaded automatically on startup.")
        AddTipEnglish(TipBaseText & "You can join buttons " & Chr(34) & "Separate ROM files" & Chr(34) & ", " & Chr(34) & "Add ROMs in ZIP file" & Chr(34) & " and " & Chr(34) & "Execute external command" & Chr(34) & " to speed up your work.")
        AddTipEnglish(TipBaseText & "You can drag and drop files onto the ROM files list, the unified ROM file and ZIP file fields and the external command field.")
        AddTipEnglish(TipBaseText & "If you have joined two arcade ROM files and in the hex editor you see the letters swapped, try joining the initial ROM files in the opposite order.")
        AddTipEnglish(TipBaseText & "Open the program help and read it. If you are going to ROM hack, you will need lots of patience anyway.")

        'Custom language tips.
        ReDim TipsCustomLanguage(0)
        ' The header comes from the custom-language key "Tip". Each tip body comes from "Tip1",
        ' "Tip2" and so on, numbered from 1 while array indexes start at 0.
        TipBaseText = GetCustomLanguageValue("Tip") & ": " & vbCrLf

        ' Loops up to the English count, so the custom array gets as many entries as the English
        ' one. With nine English tips, keys Tip1 to Tip9 are read into indexes 0 to 8.
        For i = 1 To TipsEnglish.Length

            AddTipCustomLanguage(TipBaseText & GetCustomLanguageValue("Tip" & i))

        Next

        ' Reads and writes back every counter. An index whose subkey exists without a Counter
        ' value gets an explicit "0" written, so later reads find a value.
        For i = 0 To TipsGreek.Length - 1

            Try

                CurrentCounterValue = Registry.GetValue(RegistryPathTipsAndTricks & "\" & i, "Counter", "0")

            Catch ex As Exception

                CurrentCounterValue = "0"

            End Try

            'Mirrors the counter to each language so counters remain the same across languages.

            Try

                Registry.SetValue(RegistryPathTipsAndTricks & "\" & i, "Counter", CurrentCounterValue)

            Catch ex As Exception

            End Try

        Next

    End Sub

    ''' <summary>
    ''' Appends one tip to the Greek array. While slot 0 is still empty it is filled in place.
    ''' Otherwise ReDim Preserve raises the upper bound to the current length, adding one slot, and
    ''' the tip goes into that new last slot. For example, with one tip stored, the length is 1, the
    ''' upper bound becomes 1 and the tip lands at index 1. Any exception is swallowed, so that tip
    ''' is simply not added.
    ''' </summary>
    Private Sub AddTipGreek(Tip As String)

        'Adds a tooptip in the existing Greek tips array.

        Try

            If TipsGreek(0) = "" Then

                TipsGreek(0) = Tip

            Else

                ' The upper bound becomes the old count, which adds exactly one element while
                ' keeping the existing ones.
                ReDim Preserve TipsGreek(TipsGreek.Count)
                TipsGreek(TipsGreek.Count - 1) = Tip

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same append rules as AddTipGreek, applied to the English array.
    ''' </summary>
    Private Sub AddTipEnglish(Tip As String)

        'Adds a tooptip in the existing English tips array.

        Try

            If TipsEnglish(0) = "" Then

                TipsEnglish(0) = Tip

            Else

                ReDim Preserve TipsEnglish(TipsEnglish.Count)
                TipsEnglish(TipsEnglish.Count - 1) = Tip

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same append rules again. If a custom key returns an empty body for Tip1, slot 0 still holds
    ''' the header text, so the next tip is appended rather than overwriting it.
    ''' </summary>
    Private Sub AddTipCustomLanguage(Tip As String)

        'Adds a tooptip in the existing custom language tips array.

        Try

            If TipsCustomLanguage(0) = "" Then

                TipsCustomLanguage(0) = Tip

            Else

                ReDim Preserve TipsCustomLanguage(TipsCustomLanguage.Count)
                TipsCustomLanguage(TipsCustomLanguage.Count - 1) = Tip

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The menu item reuses the button handler so both produce the same text.
    ''' </summary>
    Private Sub MenuWhatsNew_Click(sender As Object, e As EventArgs) Handles MenuWhatsNew.Click

        ButtonWhatsNew_Click(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Builds the release notes as a single string in the current language and prints it to the
    ''' console in yellow. Greek and English use fixed text. Any other language assembles the same
    ''' layout from custom-language keys.
    ''' </summary>
    Private Sub ButtonWhatsNew_Click(sender As Object, e As EventArgs) Handles ButtonWhatsNew.Click

        'Shows what is new in each version.

        Dim CustomSpacer As String
        ' Holds the whole text so it is written to the console in one call.
        Dim LastVersionsWhatsNew As String

        If Language = "Greek" Then

            'Greek description.

            LastVersionsWhatsNew = "Έκδοση 1.0" & vbCrLf &
            "----------" & vbCrLf
            LastVersionsWhatsNew &=
            "Ημερομηνία κυκλοφορίας: 23/12/2004." & vbCrLf &
            "Αρχική έκδοση." & vbCrLf &
            "Λειτουργία ενοποίησης αρχείων." & vbCrLf &
            "Λειτουργία διαχωρισμού αρχείων." & vbCrLf &
            "Λειτουργία δημιουργίας αρχείου ZIP." & vbCrLf &
            "Ελληνική και αγγλική γλώσσα." & vbCrLf &
            "Διαχείριση αρχείου ρυθμίσεων." & vbCrLf &
            "Αυτόματη φόρτωση ρυθμίσεων κατά την έναρξη." & vbCrLf & vbCrLf &
            "Έκδοση 2.0" & vbCrLf &
            "----------" & vbCrLf &
            "Ημερομηνία κυκλοφορίας: 31/10/2022." & vbCrLf &
            "Πλήρης επανέκδοση, με νέο κώδικα." & vbCrLf &
            "Εκτέλεση εξωτερικής εντολής." & vbCrLf &
            "Ρύθμιση για συνένωση κουμπιών και διαδικασιών." & vbCrLf &
            "Λειτουργίες αναίρεσης και ακύρωσης αναίρεσης ανά ενότητα." & vbCrLf &
            "Δυνατότητα αλλαγής σειράς αρχείων στη λίστα." & vbCrLf &
            "Αποθήκευση και φόρτωση αρχείων επιλογών αρχείων." & vbCrLf &
            "Ρυθμίσεις για επιβεβαίωση αντικατάστασης αρχείων." & vbCrLf &
            "Ρυθμίσεις για εμφάνιση πληροφοριών κουμπιών και tooltips." & vbCrLf &
            "Ρύθμιση για αυτόματη φόρτωση αρχείου επιλογών αρχείων κατά την έναρξη." & vbCrLf &
            "Ρύθμιση για αυτόματη φόρτωση ρυθμίσεων κατά την έναρξη." & vbCrLf &
            "Ρύθμιση πάντα σε πρώτο πλάνο." & vbCrLf &
            "Υποστήριξη επιλογής αρχείων με μεταφορά και απόθεση." & vbCrLf &
            "Υποστήριξη εισαγωγής πρόσθετης γλώσσας."

        ElseIf Language = "English" Then

            'English description.

            LastVersionsWhatsNew = "Version 1.0" & vbCrLf &
            "-----------" & vbCrLf
            LastVersionsWhatsNew &=
            "Release date: 23/12/2004." & vbCrLf &
            "Initial release." & vbCrLf &
            "Files unification function." & vbCrLf &
            "Files separation function." & vbCrLf &
            "ZIP file creation." & vbCrLf &
            "Greek and english language." & vbCrLf &
            "Settings file management." & vbCrLf &
            "Automatic settings loading at startup." & vbCrLf & vbCrLf &
            "Version 2.0" & vbCrLf &
            "-----------" & vbCrLf &
            "Release date: 31/10/2022." & vbCrLf &
            "New release with brand new code." & vbCrLf &
            "Execution of external command." & vbCrLf &
            "Setting to join buttons and processes." & vbCrLf &
            "Undo/redo functions per section." & vbCrLf &
            "Ability to change the order of files in the list." & vbCrLf &
            "Save and load file selections files." & vbCrLf &
            "Settings for confirmation for overwriting files." & vbCrLf &
            "Settings for showing buttons' information and tooltips." & vbCrLf &
            "Setting for automatic file selections files loading at startup." & vbCrLf &
            "Setting for automatic settings loading at startup." & vbCrLf &
            "Setting for always on top." & vbCrLf &
            "Drag and drop file selection support." & vbCrLf &
            "Support for additional language."

        Else

            'Custom language description.

            CustomSpacer = ""

            ' Grows a dash underline until its rendered width in the console font reaches the
            ' width of the custom "Version 1.0" heading. It is capped at 72 characters, in case
            ' the heading is empty or the dash never catches up. For example, if the heading
            ' measures 60 pixels and each dash adds about 6, the loop stops at roughly 10 dashes.
            Do While (TextRenderer.MeasureText(GetCustomLanguageValue("Version") & " 1.0", TextBoxConsole.Font).Width > TextRenderer.MeasureText(CustomSpacer, TextBoxConsole.Font).Width) And Len(CustomSpacer) < 72

                CustomSpacer &= "-"

            Loop

            ' The fixed English and Greek text uses typed dashes instead, because their heading
            ' widths are known in advance.
            LastVersionsWhatsNew = GetCustomLanguageValue("Version") & " 1.0" & vbCrLf
            LastVersionsWhatsNew &= CustomSpacer & vbCrLf
            LastVersionsWhatsNew &= GetCustomLanguageValue("ReleaseDate") & ": 23/12/2004." & vbCrLf
            ' WhatsNew1 to WhatsNew7 follow the seven items of the first release, matching the
            ' order of the fixed lists above.
            LastVersionsWhatsNew &= GetCustomLanguageValue("WhatsNew1") & vbCrLf
            LastVersionsWhatsNew &= GetCustomLanguageValue("WhatsNew2") & vbCrLf
            LastVersionsWhatsNew &= GetCustomLanguageValue("WhatsNew3") & vbCrLf
            LastVersionsWhatsNew &= GetCustomLanguageValue("WhatsNew4") & vbCrLf
            LastVersionsWhatsNew &= GetCustomLanguageValue("WhatsNew5") & vbCrLf
            LastVersionsWhatsNew &= GetCustomLanguageValue("WhatsNew6") & vbCrLf
            LastVersionsWhatsNew &= GetCustomLanguageValue("WhatsNew7") & vbCrLf & vbCrLf
            LastVersionsWhatsNew &= GetCustomLanguageValue("Version") & " 2.0" & vbCrLf
            ' The first heading's spacer is reused here, since the two headings differ only in
            ' their leading digit.
            LastVersionsWhatsNew &= CustomSpacer & vbCrLf
            LastVersionsWhatsNew &= GetCustomLanguageValue("ReleaseDate") & ": 31/10/2022." & vbCrLf
            ' WhatsNew8 to WhatsNew20 follow the thirteen items of the second release.
            LastVersionsWhatsNew &= GetCustomLanguageValue("WhatsNew8") & vbCrLf
            LastVersionsWhatsNew &= GetCustomLanguageValue("WhatsNew9") & vbCrLf
            LastVersionsWhatsNew &= GetCustomLanguageValue("WhatsNew10") & vbCrLf
            LastVersionsWhatsNew &= GetCustomLanguageValue("WhatsNew11") & vbCrLf
            LastVersionsWhatsNew &= GetCustomLanguageValue("WhatsNew12") & vbCrLf
            LastVersionsWhatsNew &= GetCustomLanguageValue("WhatsNew13") & vbCrLf
            LastVersionsWhatsNew &= GetCustomLanguageValue("WhatsNew14") & vbCrLf
            LastVersionsWhatsNew &= GetCustomLanguageValue("WhatsNew15") & vbCrLf
            LastVersionsWhatsNew &= GetCustomLanguageValue("WhatsNew16") & vbCrLf
            LastVersionsWhatsNew &= GetCustomLanguageValue("WhatsNew17") & vbCrLf
            LastVersionsWhatsNew &= GetCustomLanguageValue("WhatsNew18") & vbCrLf
            LastVersionsWhatsNew &= GetCustomLanguageValue("WhatsNew19") & vbCrLf
            ' No trailing line break is added, matching the end of the Greek and English text.
            LastVersionsWhatsNew &= GetCustomLanguageValue("WhatsNew20")

        End If

        ' The third argument is False, the same as for the tips.
        AppendToConsole(LastVersionsWhatsNew, "Yellow", False)

    End Sub

    ''' <summary>
    ''' Copies the checkbox state to the matching menu item. Raising AlreadyChangingFlag first makes
    ''' any CheckedChanged handler that checks the flag return at once when the mirrored change
    ''' fires it, so the two controls do not keep toggling each other. The flag must be cleared
    ''' afterwards, or every later change would be ignored.
    ''' </summary>
    Private Sub CheckBoxAlwaysOnTop_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAlwaysOnTop.CheckedChanged

        If AlreadyChangingFlag Then Exit Sub
        AlreadyChangingFlag = True

        MenuAlwaysOnTop.Checked = CheckBoxAlwaysOnTop.Checked

        AlreadyChangingFlag = False

    End Sub

    Private Sub CheckBoxShowTooltips_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxShowTooltips.CheckedChanged

        If AlreadyChangingFlag Then Exit Sub
        AlreadyChangingFlag = True

        ' Mirrors the tooltip setting to its menu item under the same guard.
        MenuShowTooltips.Checked = CheckBoxShowTooltips.Checked

        AlreadyChangingFlag = False

    End Sub

    ''' <summary>
    ''' Besides mirroring to the menu, this also relays out the form, because showing or hiding the
    ''' button information bar changes the space left for the grid.
    ''' </summary>
    Private Sub CheckBoxShowButtonInformation_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxShowButtonInformation.CheckedChanged

        If AlreadyChangingFlag Then Exit Sub
        AlreadyChangingFlag = True

        MenuShowButtonInformation.Checked = CheckBoxShowButtonInformation.Checked

        'Resize Data Grid View.
        ResizeDataGridViewROMsList()
        ' The grid is resized again after the control-positioning call, so its final size uses the
        ' positions that call has just set.
        FixTopPositionOfControls()
        ResizeDataGridViewROMsList()

        ' Cleared only after the layout calls, so any handler they trigger still sees the guard.
        AlreadyChangingFlag = False

    End Sub

    Private Sub CheckBoxIncludeColorsInTMFSFiles_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxIncludeColorsInTMFSFiles.CheckedChanged

        If AlreadyChangingFlag Then Exit Sub
        AlreadyChangingFlag = True

        ' Mirrors the color-saving setting to the menu under the shared guard.
        MenuIncludeColorsInTMFSFiles.Checked = CheckBoxIncludeColorsInTMFSFiles.Checked

        AlreadyChangingFlag = False

    End Sub

    Private Sub CheckBoxLoadSettingsAtStartup_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxLoadSettingsAtStartup.CheckedChanged

        If AlreadyChangingFlag Then Exit Sub
        AlreadyChangingFlag = True

        ' Mirrors the load-settings-at-startup choice under the same guard.
        MenuLoadSettingsAtStartup.Checked = CheckBoxLoadSettingsAtStartup.Checked

        AlreadyChangingFlag = False

    End Sub

    Private Sub CheckBoxLoadMostRecentFileSelectionsFileAtStartup_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxLoadMostRecentFileSelectionsFileAtStartup.CheckedChanged

        If AlreadyChangingFlag Then Exit Sub
        AlreadyChangingFlag = True

        ' Mirrors the most-recent-file startup choice under the same guard.
        MenuLoadMostRecentFileSelectionsFileAtStartup.Checked = CheckBoxLoadMostRecentFileSelectionsFileAtStartup.Checked

        AlreadyChangingFlag = False

    End Sub

    Private Sub CheckBoxShowTipsAndTricksAtStartup_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxShowTipsAndTricksAtStartup.CheckedChanged

        If AlreadyChangingFlag Then Exit Sub
        AlreadyChangingFlag = True

        ' Mirrors the startup tips choice under the same guard.
        MenuShowTipsAndTricksAtStartup.Checked = CheckBoxShowTipsAndTricksAtStartup.Checked

        AlreadyChangingFlag = False

    End Sub

    Private Sub CheckBoxAskBeforeOverwritingROMFiles_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAskBeforeOverwritingROMFiles.CheckedChanged

        If AlreadyChangingFlag Then Exit Sub
        AlreadyChangingFlag = True

        ' The three overwrite confirmations each mirror to their own menu item. The ROM files one
        ' is first.
        MenuAskBeforeOverwritingROMFiles.Checked = CheckBoxAskBeforeOverwritingROMFiles.Checked

        AlreadyChangingFlag = False

    End Sub

    Private Sub CheckBoxAskBeforeOverwritingUnifiedROMFile_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAskBeforeOverwritingUnifiedROMFile.CheckedChanged

        If AlreadyChangingFlag Then Exit Sub
        AlreadyChangingFlag = True

        ' Mirrors the unified ROM overwrite confirmation to its menu item.
        MenuAskBeforeOverwritingUnifiedROMFile.Checked = CheckBoxAskBeforeOverwritingUnifiedROMFile.Checked

        AlreadyChangingFlag = False

    End Sub

    Private Sub CheckBoxAskBeforeOverwritingZIPFile_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAskBeforeOverwritingZIPFile.CheckedChanged

        If AlreadyChangingFlag Then Exit Sub
        AlreadyChangingFlag = True

        ' Mirrors the ZIP overwrite confirmation, the last checkbox kept in step with the menu.
        MenuAskBeforeOverwritingZIPFile.Checked = CheckBoxAskBeforeOverwritingZIPFile.Checked

        AlreadyChangingFlag = False

    End Sub

End Class
