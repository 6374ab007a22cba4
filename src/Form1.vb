Imports System.Runtime.InteropServices 'For removing the close(X) button.
Imports System.IO.Compression.ZipFile 'For Zipping files.
Imports System.IO.Compression           'For Zipping files.
Imports System.Runtime.InteropServices.Marshal 'To include the BITMAP structure.


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Version As String 'Stores the Version number of the application.
    Public Copyright As String 'Stores the copyright in a string.
    Public Language As String 'Stores the selected language of the main form.
    ''' <summary>
    ''' The three tip arrays have no declared size, so each one stays Nothing until it is assigned.
    ''' Any code that indexes or counts them must run after they are filled.
    ''' </summary>
    Public TipsGreek() As String    'Holds the greek Tips At Startup
    Public TipsEnglish() As String        'Holds the english Tips At Startup

    Public TipsCustomLanguage() As String  'Holds the custom language Tips At Startup
    ''' <summary>
    ''' Ticks and Ticks2 are plain public counters, so anything that reads them sees the value left
    ''' by the last update.
    ''' </summary>
    Public Ticks As Integer 'Stores the ticks for Timer1.
    Public Ticks2 As Integer 'Stores the ticks for Timer2.
    ''' <summary>
    ''' Stored as Integer rather than MsgBoxResult, so a reply has to be compared against the
    ''' numeric value of the result it stands for.
    ''' </summary>
    Public MsgBoxReply As Integer           'Holds the reply of MsgBox messages.

    Public SecondaryConsoleColor As Color  'In case of an external command error, the textcolor of the automated line-change (♦) fonr of a new error message

    'Variables for the undo and redo functions for ROMsList, UnifiedROM, ZIPFile and ExternalCommand

    'Variables for the Tooltips
    'ROMFiles
    Public DisabledButtonBecauseOfJoiningCustomLanguage As String
    ''' <summary>
    ''' Every tooltip string here starts as Nothing, the String default, until something assigns it.
    ''' Showing one before that gives an empty or missing tooltip rather than text.
    ''' </summary>
    Public DisabledButtonBecauseOfSeparatingCustomLanguage As String
    Public DisabledButtonBecauseOfZippingCustomLanguage As String
    ''' <summary>
    ''' Only the action reason has English and Greek fields next to its custom-language one. Every
    ''' other disabled-control reason is kept here only in a custom-language field.
    ''' </summary>
    Public DisabledButtonBecauseOfActionEnglish As String
    Public DisabledButtonBecauseOfActionGreek As String
    Public DisabledButtonBecauseOfActionCustomLanguage As String
    Public DisabledButtonSelectROMFilesCustomLanguage As String
    Public DisabledCheckBoxProtectROMsListCustomLanguage As String
    Public DisabledButtonClearROMsListCustomLanguage As String
    Public DisabledButtonROMsListUndoCustomLanguage As String
    Public DisabledButtonROMsListRedoCustomLanguage As String
    Public DisabledButtonROMsListExplorerCustomLanguage As String
    Public DisabledButtonROMsListCMDCustomLanguage As String
    Public DisabledButtonROMsListBackColorCustomLanguage As String
    Public DisabledButtonROMsListFontColorCustomLanguage As String
    Public DisabledButtonROMsListDeleteRowCustomLanguage As String
    Public DisabledButtonROMsListSwitchRowsCustomLanguage As String
    Public DisabledButtonROMsListMoveRowsUpCustomLanguage As String
    Public DisabledButtonROMsListMoveRowsDownCustomLanguage As String
    Public DisabledCheckBoxROMsListGridCustomLanguage As String
    'UnifiedROM
    Public DisabledButtonUnifiedROMSelectCustomLanguage As String
    Public DisabledCheckBoxUnifiedROMLockCustomLanguage As String
    Public DisabledButtonUnifiedROMClearCustomLanguage As String
    Public DisabledButtonUnifiedROMUndoCustomLanguage As String
    Public DisabledButtonUnifiedROMRedoCustomLanguage As String
    Public DisabledButtonUnifiedROMExplorerCustomLanguage As String
    Public DisabledButtonUnifiedROMCMDCustomLanguage As String
    Public DisabledButtonUnifiedROMBackColorCustomLanguage As String
    Public DisabledButtonUnifiedROMFontColorCustomLanguage As String
    'ZIPFile
    Public DisabledButtonZIPFileSelectCustomLanguage As String
    Public DisabledCheckBoxZIPFileLockCustomLanguage As String
    Public DisabledButtonZIPFileClearCustomLanguage As String
    Public DisabledButtonZIPFileUndoCustomLanguage As String
    Public DisabledButtonZIPFileRedoCustomLanguage As String
    Public DisabledButtonZIPFileExplorerCustomLanguage As String
    Public DisabledButtonZIPFileCMDCustomLanguage As String
    Public DisabledButtonZIPFileBackColorCustomLanguage As String
    Public DisabledButtonZIPFileFontColorCustomLanguage As String
    'ExternalCommand
    Public DisabledButtonExternalCommandSelectPathCustomLanguage As String
    Public DisabledCheckBoxExternalCommandLockCustomLanguage As String
    Public DisabledButtonExternalCommandClearCustomLanguage As String
    Public DisabledButtonExternalCommandUndoCustomLanguage As String
    Public DisabledButtonExternalCommandRedoCustomLanguage As String
    Public DisabledButtonExternalCommandExplorerCustomLanguage As String
    Public DisabledButtonExternalCommandCMDCustomLanguage As String
    Public DisabledButtonExternalCommandBackColorCustomLanguage As String
    Public DisabledButtonExternalCommandFontColorCustomLanguage As String
    'ActionMenuItems
    Public DisabledButtonJoinROMFilesCustomLanguage As String
    Public DisabledButtonSeparateROMFilesCustomLanguage As String
    Public DisabledButtonAddROMInZIPFileCustomLanguage As String
    Public DisabledButtonRunExternalCommandCustomLanguage As String

    ''' <summary>
    ''' Private, so only code inside Form1's partial parts can reach this container.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves any Handles-bound
    ''' event handlers from the old control to the new one.
    ''' </summary>
    Friend WithEvents ButtonUnifiedROMSelect As System.Windows.Forms.Button
    Friend WithEvents ButtonZIPFileFontColor As System.Windows.Forms.Button
    Friend WithEvents ButtonZIPFileBackColor As System.Windows.Forms.Button
    Friend WithEvents ButtonZIPFileCMD As System.Windows.Forms.Button
    Friend WithEvents ButtonZIPFileExplorer As System.Windows.Forms.Button
    Friend WithEvents ButtonZIPFileUndo As System.Windows.Forms.Button
    Friend WithEvents ButtonZIPFileClear As System.Windows.Forms.Button
    Friend WithEvents CheckBoxZIPFileLock As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonZIPFileSelect As System.Windows.Forms.Button
    Friend WithEvents DataGridViewROMsList As System.Windows.Forms.DataGridView
    Friend WithEvents LabelUnifiedROMFilename As System.Windows.Forms.Label
    Friend WithEvents LabelUnifiedROMSizeBytes As System.Windows.Forms.Label
    Friend WithEvents LabelUnifiedROMPath As System.Windows.Forms.Label
    Friend WithEvents LabelZIPFileFilename As System.Windows.Forms.Label
    Friend WithEvents LabelZIPFileSizeBytes As System.Windows.Forms.Label
    Friend WithEvents LabelZIPFilePath As System.Windows.Forms.Label
    Friend WithEvents RadioButtonEnglish As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonGreek As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonJoinROMFiles As System.Windows.Forms.Button
    Friend WithEvents ButtonSeparateROMFiles As System.Windows.Forms.Button
    Friend WithEvents ButtonAddROMInZIPFile As System.Windows.Forms.Button
    Friend WithEvents ButtonOpenSettings As System.Windows.Forms.Button

    'For removing the close(X) button.
    Private Declare Function GetSystemMenu Lib "user32" (ByVal hwnd As IntPtr, ByVal bRevert As Integer) As IntPtr
    ''' <summary>
    ''' GetSystemMenu with bRevert set to zero returns the window menu for changing. A nonzero value
    ''' resets the menu to its default instead. EnableMenuItem returns the item's previous state, or
    ''' -1 when the item does not exist.
    ''' </summary>
    Private Declare Function EnableMenuItem Lib "user32" (ByVal hMenu As IntPtr, ByVal wIDEnableItem As Integer, ByVal wEnable As Integer) As Integer

    ''' <summary>
    ''' The empty body is never run, because DllImport binds the call to the user32 export. It is
    ''' Shared, so it can be called without a form instance. SetLastError lets
    ''' Marshal.GetLastWin32Error read the failure code when the call returns zero.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="GetSystemMetrics", CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Shared Function GetSystemMetrics(ByVal smIndex As Integer) As Integer
    End Function

End Class
