' Reads the taskbar's size and edge on the form's screen, resets the ROM list grid, and appends
' messages to the console text box. The taskbar is located by comparing the screen's full bounds
' with its working area. The console appender skips an immediate repeat, trims old text near
' MaxLength, and scrolls to the end.
Imports System.Runtime.CompilerServices
Imports System.Threading
Imports System.Drawing.Image
Imports System.IO.Compression

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Form GUI"
    Private Function GetTaskbarHeight() As Integer
        Return Screen.FromControl(Me).Bounds.Height - Screen.FromControl(Me).WorkingArea.Height
    End Function
    Private Function GetTaskbarWidth() As Integer
        Return Screen.FromControl(Me).Bounds.Width - Screen.FromControl(Me).WorkingArea.Width
    End Function
    Private Function GetTaskbarPosition() As String
        If GetTaskbarHeight() = 0 And GetTaskbarWidth() = 0 Then Return "Hidden"
        If Screen.FromControl(Me).WorkingArea.Top > Screen.FromControl(Me).Bounds.Top Then Return "Top"
        If Screen.FromControl(Me).WorkingArea.Bottom < Screen.FromControl(Me).Bounds.Bottom Then Return "Bottom"
        ' This is reached only after top and bottom are ruled out, so a working area flush with
        ' the left edge means the taskbar takes space on the right.
        If Screen.FromControl(Me).WorkingArea.Left = Screen.FromControl(Me).Bounds.Left Then Return "Right"
        Return "Left"
    End Function
    Private Sub ClearDataGridViewROMsList()
        DataGridViewROMsList.Rows.Clear()
        DataGridViewROMsList.ClearSelection()
        ButtonClearROMsList.Enabled = False
        ButtonROMsListExplorer.Enabled = False
        ButtonROMsListCMD.Enabled = False
        EnableDisableActionButtons()
        DataGridViewROMsList.Height = DataGridViewROMsListHeight()
    End Sub
    Private Sub AppendToConsole(ByVal NewText As String, Optional ByVal SecondaryColor As String = "", Optional ByVal RepeatFlag As Boolean = False)
        If RepeatFlag = False Then
            Try
                ' This compares the console's last Len(NewText) characters with NewText, and a
                ' match blanks NewText. If NewText is longer than the console text, the start
                ' falls below 1, Mid throws, and the text is still appended.
                If Mid(TextBoxConsole.Text, (Len(TextBoxConsole.Text) - Len(NewText) + 1)) = NewText Then NewText = ""
            Catch ex As Exception

            End Try
        End If
        If NewText <> "" Then
            If TextBoxConsole.Text = "" Then
                TextBoxConsole.Text = NewText
            Else
                TextBoxConsole.Text += vbNewLine + vbNewLine + NewText
                ' Within 400 characters of MaxLength, the first 399 characters are cut, then
                ' everything through the next line break, then any leading CR/LF, so the console
                ' starts on a whole line.
                If TextBoxConsole.MaxLength - Len(TextBoxConsole.Text) < 400 Then
                    TextBoxConsole.Text = Mid(TextBoxConsole.Text, 400)
                    TextBoxConsole.Text = Mid(TextBoxConsole.Text, (InStr(TextBoxConsole.Text, vbNewLine) + 2))
                    Do While (Mid(TextBoxConsole.Text, 1, 1) = vbCr Or Mid(TextBoxConsole.Text, 1, 1) = vbLf)
                        TextBoxConsole.Text = Mid(TextBoxConsole.Text, 2)
                    Loop
                End If
            End If

            TextBoxConsole.SelectionStart = TextBoxConsole.Text.Length
            TextBoxConsole.SelectionLength = 0
            TextBoxConsole.ScrollToCaret()
            TextBoxConsole.Focus()
        End If
        ' This runs even when the text was suppressed, so every call sets the colour (Lime by
        ' default) and starts Timer1.
        If SecondaryColor = "" Then SecondaryColor = "Lime"
        SecondaryConsoleColor = GetColorFromSettingValue(SecondaryColor)
        TextBoxConsole.ForeColor = SecondaryConsoleColor
        Timer1.Start()
    End Sub
#End Region
End Class
