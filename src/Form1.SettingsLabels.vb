Imports System.ComponentModel
Imports System.Drawing.Imaging
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every pass starts from the fixed Left of 405 rather than the previous result, so repeated
    ''' calls do not drift.
    ''' </summary>
    Private Sub AdjustSettingsLabels()
        Me.SuspendLayout()

        'Ensure minimum initial space between the checkboxes of the right column and the descriptions of the left column
        'This way each time the labels will be adjusted starting from this minimum space between the checkboxes and the labels
        CheckBoxAskBeforeOverwritingROMFiles.Left = 405
        ' SettingsLabelsExcess compares against the right label width, which this call derives
        ' from the checkbox Left set just above. It must run before the measurements.
        FixSettingsLabelsPosition()

        'Derive how much the maximum text width of the labels of the right column exceeds the width of the labels of the right column
        'When the text of the labels of the right column fits inside their width this will lead to a negative value
        Dim LabelsExcess As Integer = SettingsLabelsExcess()

        'Calculate the distance that starts from the label of Always on top and ends to the checkboxes of the right column
        'after subtracting the maximum text width of the labels of the left column
        Dim LabelsAllowanceLeft As Integer = SettingsLabelsAllowanceLeft()

        ' Nothing moves when the right text fits and the left column has room. The ElseIf below is
        ' reached only with LabelsAllowanceLeft < 0, and it admits only LabelsExcess < 0. When the
        ' left column is short and the right text does not fit either, the checkboxes stay put and
        ' only the font fitting below deals with it.
        If Not (LabelsExcess <= 0 And LabelsAllowanceLeft >= 0) Then
            If LabelsExcess > 0 And LabelsAllowanceLeft >= 0 Then
                'Use this if LabelsAllowanceLeft>=LabelsExcess>0
                If LabelsAllowanceLeft >= LabelsExcess Then
                    'Move the system of the checkboxes to the left by the excess and adjust again
                    With CheckBoxAskBeforeOverwritingROMFiles
                        ' The right labels' width is the group box width minus their Left, so
                        ' shifting left by the excess widens them by exactly that amount. A
                        ' longest text of 180 in a 170-wide label gives an excess of 16 and a new
                        ' width of 186, which is the text plus the 6-pixel margin.
                        .Left -= LabelsExcess
                    End With
                    FixSettingsLabelsPosition()
                Else
                    'Use this if 0<=LabelsAllowanceLeft<LabelsExcess
                    With CheckBoxAskBeforeOverwritingROMFiles
                        ' Moving by the whole allowance leaves the longest left text exactly 6
                        ' pixels from the checkboxes. The right column is still short by
                        ' LabelsExcess - LabelsAllowanceLeft pixels.
                        .Left -= LabelsAllowanceLeft
                    End With
                    FixSettingsLabelsPosition()
                End If
            ElseIf Not (LabelsExcess >= 0 And LabelsAllowanceLeft < 0) Then
                'Now, we treat it as if the labels of the right column are wider than their text,
                'so the width of the labels of the left can show as much text as possible; in this step there is only one case: LabelsExcess<0
                If Math.Abs(LabelsExcess) > Math.Abs(LabelsAllowanceLeft) Then
                    With CheckBoxAskBeforeOverwritingROMFiles
                        ' The right column's spare pixels exceed what the left column lacks.
                        ' Moving right by all of them brings the longest right text exactly to its
                        ' 6-pixel margin and lets the left column fit.
                        .Left += Math.Abs(LabelsExcess)
                    End With
                    FixSettingsLabelsPosition()
                Else
                    'Use this else if LabelsAllowanceLeft<0 and |LabelsExcess|<=|LabelsAllowanceLeft|
                    'Adjust the position of the checkboxes depending on the free space between the controls and the edges of the form
                    With CheckBoxAskBeforeOverwritingROMFiles
                        .Left += SettingsLabelsAllowanceRight()
                    End With
                    FixSettingsLabelsPosition()
                End If
            End If
        End If
        'Recalculate everything

        'Adjust the label width of the left column in order to reach the checkboxes of the right column and the label width of the right column
        'in order to extend until the edge of the group box
        LabelAlwaysOnTop.Width = CheckBoxAskBeforeOverwritingROMFiles.Left - LabelAlwaysOnTop.Left + 4
        LabelShowTooltips.Width = LabelAlwaysOnTop.Width
        LabelShowButtonInformation.Width = LabelAlwaysOnTop.Width
        LabelIncludeColorsInTMFSFiles.Width = LabelAlwaysOnTop.Width
        LabelLoadSettingsAtStartup.Width = LabelAlwaysOnTop.Width
        LabelLoadMostRecentFileSelectionsFileAtStartup.Width = LabelAlwaysOnTop.Width
        LabelShowTipsAndTricksAtStartup.Width = LabelAlwaysOnTop.Width


        LabelAskBeforeOverwritingROMFiles.Width = GroupBoxSettings.Width - LabelAskBeforeOverwritingROMFiles.Left + 4
        LabelAskBeforeOverwritingUnifiedROMFile.Width = LabelAskBeforeOverwritingROMFiles.Width
        LabelAskBeforeOverwritingZIPFile.Width = LabelAskBeforeOverwritingROMFiles.Width
        LabelAskBeforeOverwritingFileSelectionsFiles.Width = LabelAskBeforeOverwritingROMFiles.Width
        LabelJoinButtons12.Width = LabelAskBeforeOverwritingROMFiles.Width
        LabelJoinButtons23.Width = LabelAskBeforeOverwritingROMFiles.Width
        LabelJoinButtons123.Width = LabelAskBeforeOverwritingROMFiles.Width

        'After the labels are adjusted respectively, their font sizes are reduced to fit if their text exceeds their width
        AdjustFontSize(LabelAlwaysOnTop)
        AdjustFontSize(LabelShowTooltips)
        AdjustFontSize(LabelShowButtonInformation)
        AdjustFontSize(LabelIncludeColorsInTMFSFiles)
        AdjustFontSize(LabelLoadSettingsAtStartup)
        AdjustFontSize(LabelLoadMostRecentFileSelectionsFileAtStartup)
        AdjustFontSize(LabelShowTipsAndTricksAtStartup)
        AdjustFontSize(LabelAskBeforeOverwritingROMFiles)
        AdjustFontSize(LabelAskBeforeOverwritingUnifiedROMFile)
        AdjustFontSize(LabelAskBeforeOverwritingZIPFile)
        AdjustFontSize(LabelAskBeforeOverwritingFileSelectionsFiles)
        AdjustFontSize(LabelJoinButtons12)
        AdjustFontSize(LabelJoinButtons23)
        AdjustFontSize(LabelJoinButtons123)

        'Adjust again the position of the checkboxes depending on the free space between the controls and the edges of the group box
        'Find each control with its text width and store each one in the corresponding array
        Dim LeftColumnWidthArray(6) As Integer
        Dim RightColumnWidthArray(6) As Integer
        LeftColumnWidthArray(0) = TextRenderer.MeasureText(LabelAlwaysOnTop.Text, LabelAlwaysOnTop.Font).Width
        LeftColumnWidthArray(1) = TextRenderer.MeasureText(LabelShowTooltips.Text, LabelShowTooltips.Font).Width
        LeftColumnWidthArray(2) = TextRenderer.MeasureText(LabelShowButtonInformation.Text, LabelShowButtonInformation.Font).Width
        LeftColumnWidthArray(3) = TextRenderer.MeasureText(LabelIncludeColorsInTMFSFiles.Text, LabelIncludeColorsInTMFSFiles.Font).Width
        LeftColumnWidthArray(4) = TextRenderer.MeasureText(LabelLoadSettingsAtStartup.Text, LabelLoadSettingsAtStartup.Font).Width
        LeftColumnWidthArray(5) = TextRenderer.MeasureText(LabelLoadMostRecentFileSelectionsFileAtStartup.Text, LabelLoadMostRecentFileSelectionsFileAtStartup.Font).Width
        LeftColumnWidthArray(6) = TextRenderer.MeasureText(LabelShowTipsAndTricksAtStartup.Text, LabelShowTipsAndTricksAtStartup.Font).Width
        RightColumnWidthArray(0) = TextRenderer.MeasureText(LabelAskBeforeOverwritingROMFiles.Text, LabelAskBeforeOverwritingROMFiles.Font).Width
        RightColumnWidthArray(1) = TextRenderer.MeasureText(LabelAskBeforeOverwritingUnifiedROMFile.Text, LabelAskBeforeOverwritingUnifiedROMFile.Font).Width
        RightColumnWidthArray(2) = TextRenderer.MeasureText(LabelAskBeforeOverwritingZIPFile.Text, LabelAskBeforeOverwritingZIPFile.Font).Width
        RightColumnWidthArray(3) = TextRenderer.MeasureText(LabelAskBeforeOverwritingFileSelectionsFiles.Text, LabelAskBeforeOverwritingFileSelectionsFiles.Font).Width
        RightColumnWidthArray(4) = TextRenderer.MeasureText(LabelJoinButtons12.Text, LabelJoinButtons12.Font).Width
        RightColumnWidthArray(5) = TextRenderer.MeasureText(LabelJoinButtons23.Text, LabelJoinButtons23.Font).Width
        RightColumnWidthArray(6) = TextRenderer.MeasureText(LabelJoinButtons123.Text, LabelJoinButtons123.Font).Width

        ' These are measured after the font fitting and, unlike the helper functions, without the
        ' 6-pixel margin.
        Dim LeftColumnAllowance As Integer = CheckBoxAskBeforeOverwritingROMFiles.Left - LabelAlwaysOnTop.Left - LeftColumnWidthArray.Max
        Dim RightColumnAllowance As Integer = GroupBoxSettings.Width - LabelAskBeforeOverwritingROMFiles.Left - RightColumnWidthArray.Max
        'Adjust the position of the checkboxes so they can not touch the label
        CheckBoxAskBeforeOverwritingROMFiles.Left = CInt(LabelAlwaysOnTop.Left + LeftColumnWidthArray.Max + Math.Floor((LeftColumnAllowance + RightColumnAllowance) / 2))
        ' This also resets the right-column widths to the group box width minus their Left,
        ' without the 4-pixel extension set above. The fonts fitted above are not measured again.
        FixSettingsLabelsPosition()

        Me.ResumeLayout()
    End Sub
    ''' <summary>
    ''' The status text changes at run time, so it is fitted again on every change.
    ''' </summary>
    Private Sub ControlInformation_TextChanged(sender As Object, e As EventArgs) Handles ControlInformation.TextChanged
        'Call a sub procedure to adjust the font size of the controls above the status strip in runtime
        'Do not remove this sub procedure
        AdjustFontSize(ControlInformation)
    End Sub
    ''' <summary>
    ''' ControlName and TextLength are Object, so Width, Font and Text are late bound. A Label or a
    ''' ToolStripStatusLabel both work, and an object without those members fails only at run time.
    ''' A TextLength of 0 means the control's own width is used, so a width of zero itself can't be
    ''' requested.
    ''' </summary>
    Private Sub AdjustFontSize(ControlName As Object, Optional TextLength As Object = 0)
        'This procedure searches until the text fits inside the label and its width
        'by sequentially reducing the size from the default size of the font of the Status strip
        'When a font for label's text is found, the search stops

        'Text length parameter is used when the text has to fit inside a width other than the width of the control.
        'To use it, we simply add the width in the second parameter of the sub procedure, otherwise it takes the control's own width.

        'First derive the font of the Status strip
        Dim StatusStrip1Reference As Font = StatusStrip1.Font

        'Then declare a font type array and continue sequentially reducing the size until the condition is met
        Dim MyFontsArray(CInt(StatusStrip1Reference.Size)) As Font

        'Variable assignment
        If TextLength = 0 Then
            TextLength = ControlName.Width
        End If

        'Set the font of the label to the original font
        ControlName.Font = StatusStrip1Reference

        'Declare a loop to continue until reaching to a font size which can adjust properly the text inside the label's width
        Dim i As Integer
        ' With a 9-point status strip font the loop runs i = 0 to 7 and builds fonts of 8, 7 ... 1
        ' points. The size stays above zero, which the Font constructor would reject.
        For i = 0 To CInt(StatusStrip1Reference.Size - 2)
            'Create a new font with default size (-1) and keep looping
            If i = 0 Then
                MyFontsArray(i) = New Font(StatusStrip1Reference.Name, StatusStrip1Reference.Size - 1, StatusStrip1Reference.Style)
            Else
                MyFontsArray(i) = New Font(StatusStrip1Reference.Name, MyFontsArray(i - 1).Size - 1, StatusStrip1Reference.Style)
            End If
            'Check if the width of the string is greater than the width of the control
            If Not (TextRenderer.MeasureText(CStr(ControlName.Text), ControlName.Font).Width > TextLength) Then
                'If the text fits, exit the loop
                Exit For
            End If
            ' The font is assigned after the check, so the last font in the array is applied
            ' without being measured. If even the second-smallest size does not fit, the label is
            ' left at the smallest size.
            ControlName.Font = MyFontsArray(i)
        Next
        ' The fonts of this search that the control does not keep are released.
        For Each MyFont As Font In MyFontsArray
            If MyFont IsNot Nothing AndAlso MyFont IsNot ControlName.Font Then MyFont.Dispose()
        Next
    End Sub
    ''' <summary>
    ''' Only CheckBoxAskBeforeOverwritingROMFiles.Left is set directly anywhere. This copies it to
    ''' the other checkboxes and derives the right labels from it, so it has to follow every change
    ''' to that Left. The left column is not touched.
    ''' </summary>
    Private Sub FixSettingsLabelsPosition()
        'Define a sub procedure to position the checkboxes and labels again after the adjustments

        'Position the checkboxes of the right column below each other
        CheckBoxAskBeforeOverwritingUnifiedROMFile.Left = CheckBoxAskBeforeOverwritingROMFiles.Left
        CheckBoxAskBeforeOverwritingZIPFile.Left = CheckBoxAskBeforeOverwritingROMFiles.Left
        CheckBoxAskBeforeOverwritingFileSelectionsFiles.Left = CheckBoxAskBeforeOverwritingROMFiles.Left
        CheckBoxJoinButtons12.Left = CheckBoxAskBeforeOverwritingROMFiles.Left
        CheckBoxJoinButtons23.Left = CheckBoxAskBeforeOverwritingROMFiles.Left
        CheckBoxJoinButtons123.Left = CheckBoxAskBeforeOverwritingROMFiles.Left

        'Position the labels of the right column next to their checkbox
        LabelAskBeforeOverwritingROMFiles.Left = CheckBoxAskBeforeOverwritingROMFiles.Left + CheckBoxAskBeforeOverwritingROMFiles.Width + 2
        LabelAskBeforeOverwritingUnifiedROMFile.Left = LabelAskBeforeOverwritingROMFiles.Left
        LabelAskBeforeOverwritingZIPFile.Left = LabelAskBeforeOverwritingROMFiles.Left
        LabelAskBeforeOverwritingFileSelectionsFiles.Left = LabelAskBeforeOverwritingROMFiles.Left
        LabelJoinButtons12.Left = LabelAskBeforeOverwritingROMFiles.Left
        LabelJoinButtons23.Left = LabelAskBeforeOverwritingROMFiles.Left
        LabelJoinButtons123.Left = LabelAskBeforeOverwritingROMFiles.Left

        'Extend each label to the right to the end of the available space in its container
        LabelAskBeforeOverwritingROMFiles.Width = GroupBoxSettings.Width - LabelAskBeforeOverwritingROMFiles.Left
        LabelAskBeforeOverwritingUnifiedROMFile.Width = LabelAskBeforeOverwritingROMFiles.Width
        LabelAskBeforeOverwritingZIPFile.Width = LabelAskBeforeOverwritingROMFiles.Width
        LabelAskBeforeOverwritingFileSelectionsFiles.Width = LabelAskBeforeOverwritingROMFiles.Width
        LabelJoinButtons12.Width = LabelAskBeforeOverwritingROMFiles.Width
        LabelJoinButtons23.Width = LabelAskBeforeOverwritingROMFiles.Width
        LabelJoinButtons123.Width = LabelAskBeforeOverwritingROMFiles.Width
    End Sub

    Private Function SettingsLabelsExcess() As Integer
        'Derive by how many pixels the longest text of the right column is wider than the labels of the right column
        Dim RightColumnWidthCompared As Integer = Math.Max(Math.Max(Math.Max(Math.Max(Math.Max(Math.Max(TextRenderer.MeasureText(LabelAskBeforeOverwritingROMFiles.Text, LabelAskBeforeOverwritingROMFiles.Font).Width,
                                           TextRenderer.MeasureText(LabelAskBeforeOverwritingUnifiedROMFile.Text, LabelAskBeforeOverwritingUnifiedROMFile.Font).Width),
                                           TextRenderer.MeasureText(LabelAskBeforeOverwritingZIPFile.Text, LabelAskBeforeOverwritingZIPFile.Font).Width),
                                           TextRenderer.MeasureText(LabelAskBeforeOverwritingFileSelectionsFiles.Text, LabelAskBeforeOverwritingFileSelectionsFiles.Font).Width),
                                           TextRenderer.MeasureText(LabelJoinButtons12.Text, LabelJoinButtons12.Font).Width),
                                           TextRenderer.MeasureText(LabelJoinButtons23.Text, LabelJoinButtons23.Font).Width),
                                           TextRenderer.MeasureText(LabelJoinButtons123.Text, LabelJoinButtons123.Font).Width)
        ' The +6 is a margin. A longest text of 180 in a 170-wide label gives 16, and a text of
        ' 150 gives -14, meaning 14 spare pixels beyond the margin.
        Return RightColumnWidthCompared - LabelAskBeforeOverwritingROMFiles.Width + 6
    End Function
    Private Function SettingsLabelsAllowanceLeft() As Integer
        'Derive the maximum text width of the left column
        'They will all have the same distance to the checkboxes, so we begin by choosing the label with the longest text
        Dim LeftColumnWidth As Integer = TextRenderer.MeasureText(LabelAlwaysOnTop.Text, LabelAlwaysOnTop.Font).Width
        LeftColumnWidth = Math.Max(LeftColumnWidth, TextRenderer.MeasureText(LabelShowTooltips.Text, LabelShowTooltips.Font).Width)
        LeftColumnWidth = Math.Max(LeftColumnWidth, TextRenderer.MeasureText(LabelShowButtonInformation.Text, LabelShowButtonInformation.Font).Width)
        LeftColumnWidth = Math.Max(LeftColumnWidth, TextRenderer.MeasureText(LabelIncludeColorsInTMFSFiles.Text, LabelIncludeColorsInTMFSFiles.Font).Width)
        LeftColumnWidth = Math.Max(LeftColumnWidth, TextRenderer.MeasureText(LabelLoadSettingsAtStartup.Text, LabelLoadSettingsAtStartup.Font).Width)
        LeftColumnWidth = Math.Max(LeftColumnWidth, TextRenderer.MeasureText(LabelLoadMostRecentFileSelectionsFileAtStartup.Text, LabelLoadMostRecentFileSelectionsFileAtStartup.Font).Width)
        LeftColumnWidth = Math.Max(LeftColumnWidth, TextRenderer.MeasureText(LabelShowTipsAndTricksAtStartup.Text, LabelShowTipsAndTricksAtStartup.Font).Width)

        'Derive the distance until the weakest link in the chain
        Return CheckBoxAskBeforeOverwritingROMFiles.Left - LabelAlwaysOnTop.Left - 6 - LeftColumnWidth
    End Function
    Private Function SettingsLabelsAllowanceRight() As Integer
        'Calculate the free space between the system of the compared controls and the edge of the group box
        'SettingsLabelsExcess already measures the longest text of the right column against its labels' width, so the free space is what
        'the group box leaves right of those labels, less that excess
        Return GroupBoxSettings.Width - LabelAskBeforeOverwritingROMFiles.Left - LabelAskBeforeOverwritingROMFiles.Width - SettingsLabelsExcess()
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The Finally makes sure the base Dispose runs even if disposing the components
            ' throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
