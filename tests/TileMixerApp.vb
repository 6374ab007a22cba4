Imports System.Reflection
Imports System.Threading
Imports Tile_mixer

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Every test class joins this collection, so the program is closed once they have all run.
''' </summary>
<CollectionDefinition("Tile mixer")>
Public Class TileMixerCollection
    Implements ICollectionFixture(Of TileMixerCollection), IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui(Sub(f) f.Close())
        Clean()
    End Sub
End Class

''' <summary>
''' Starts the program once, as MyApplication starts it, on a UI thread of its own. The tests reach
''' its main form, the My.Forms default instance, through Invoke, and its handlers as the form wires
''' them.
''' </summary>
Public Module TileMixerApp
    Private MainForm As Form1
    Private ReadOnly TestsFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "tile-mixer-tests")

    Private ReadOnly Work As New Concurrent.ConcurrentQueue(Of Action)
    Private Pump As Windows.Forms.Timer

    Public Function Started() As Form1
        SyncLock GetType(TileMixerApp)
            If MainForm Is Nothing Then
                Clean()
                ' The Windows hosts the program starts by name are the stand-ins in stubs/.
                Environment.SetEnvironmentVariable("PATH", Stubs() & IO.Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
                ' The tests' work runs on the UI thread from a timer that its message loop drives,
                ' modal loops included.
                Dim UiThread As New Thread(Sub()
                                               Pump = New Windows.Forms.Timer With {.Interval = 20}
                                               AddHandler Pump.Tick, AddressOf RunWork
                                               Pump.Start()
                                               Call New Tile_mixer.My.MyApplication().Run(New String() {})
                                           End Sub)
                UiThread.IsBackground = True
                UiThread.SetApartmentState(ApartmentState.STA)
                UiThread.Start()
                Dim Asked As ManualResetEventSlim = Queue(Sub(f) MainForm = Tile_mixer.My.MyProject.Forms.Form1)
                If Not Asked.Wait(120000) Then Throw New TimeoutException()
            End If
            Return MainForm
        End SyncLock
    End Function

    ''' <summary>
    ''' Removes what a run leaves behind: the settings file, the program's registry entries and the
    ''' tests' files.
    ''' </summary>
    Public Sub Clean()
        IO.File.Delete(IO.Path.Combine(IO.Path.GetDirectoryName(Application.ExecutablePath), "Settings.ini"))
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\TorreLor\Tile mixer", False)
        If IO.Directory.Exists(TestsFolder) Then IO.Directory.Delete(TestsFolder, True)
    End Sub

    Private Sub RunWork(sender As Object, e As EventArgs)
        Dim Item As Action = Nothing
        Do While Work.TryDequeue(Item)
            ' Each item runs from a timer of its own, so that while it waits in a modal loop the
            ' pump still hands on the next one.
            Dim Once As New Windows.Forms.Timer With {.Interval = 1}
            Dim ToRun As Action = Item
            AddHandler Once.Tick, Sub()
                                      Once.Stop()
                                      Once.Dispose()
                                      ToRun()
                                  End Sub
            Once.Start()
        Loop
    End Sub

    Private Function Queue(Action As Action(Of Form1), Optional Failure As Exception() = Nothing) As ManualResetEventSlim
        Dim Done As New ManualResetEventSlim()
        Work.Enqueue(Sub()
                         Try
                             Action(MainForm)
                         Catch ex As Exception
                             If Failure IsNot Nothing Then Failure(0) = ex
                         End Try
                         Done.Set()
                     End Sub)
        Return Done
    End Function

    Public Sub Ui(Action As Action(Of Form1))
        Started()
        Dim Failure(0) As Exception
        If Not Queue(Action, Failure).Wait(60000) Then Throw New TimeoutException()
        If Failure(0) IsNot Nothing Then Throw New Reflection.TargetInvocationException(Failure(0))
    End Sub

    Public Function Ui(Of T)(Getter As Func(Of Form1, T)) As T
        Dim Result As T
        Ui(Sub(f) Result = Getter(f))
        Return Result
    End Function

    ''' <summary>Calls one of Form1's own private members; on the UI thread only.</summary>
    Public Function Calls(Form As Form1, Name As String, ParamArray Arguments() As Object) As Object
        Return GetType(Form1).GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form, Arguments)
    End Function

    ''' <summary>Drops files on a control through its DragDrop handler; on the UI thread only.</summary>
    Public Sub Drop(Form As Form1, Handler As String, ParamArray Paths() As String)
        Dim Data As New DataObject(DataFormats.FileDrop, Paths)
        Calls(Form, Handler, Form, New DragEventArgs(Data, 0, 0, 0, DragDropEffects.All, DragDropEffects.All))
    End Sub

    Public Sub WaitFor(Condition As Func(Of Form1, Boolean))
        Dim Limit As Date = Now.AddSeconds(30)
        Do Until Ui(Condition)
            If Now > Limit Then Throw New TimeoutException()
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>
    ''' Starts an action that opens a modal window, MyMsgBox's unless another is named, and closes
    ''' it with the named button; Seen reads the window before that.
    ''' </summary>
    Public Sub Answer(Action As Action(Of Form1), Reply As String, Optional Dialog As Func(Of Form) = Nothing, Optional Seen As Action(Of Form) = Nothing)
        Started()
        If Dialog Is Nothing Then Dialog = Function() Tile_mixer.My.MyProject.Forms.FormMsgBox
        Dim Asking As ManualResetEventSlim = Queue(Action)
        WaitFor(Function(f) Dialog().Visible)
        Ui(Sub(f)
               If Seen IsNot Nothing Then Seen(Dialog())
               CType(Dialog().Controls.Find("Button" & Reply, True)(0), Button).PerformClick()
           End Sub)
        If Not Asking.Wait(60000) Then Throw New TimeoutException()
    End Sub

    ''' <summary>
    ''' Loads the default settings and empties every section, so each test starts alike.
    ''' </summary>
    Public Sub Reset()
        Ui(Sub(f)
               f.ButtonLoadDefaultSettings.PerformClick()
               If f.ButtonClearROMsList.Enabled Then f.ButtonClearROMsList.PerformClick()
               If f.ButtonUnifiedROMClear.Enabled Then f.ButtonUnifiedROMClear.PerformClick()
               If f.ButtonZIPFileClear.Enabled Then f.ButtonZIPFileClear.PerformClick()
               f.TextBoxExternalCommand.Text = ""
               f.TextBoxConsole.Text = ""
           End Sub)
    End Sub

    ''' <summary>A new empty folder for one test's files.</summary>
    Public Function NewFolder() As String
        Dim Folder As String = IO.Path.Combine(TestsFolder, Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Folder)
        Return Folder
    End Function

    ''' <summary>Writes a ROM file and returns its full path.</summary>
    Public Function Rom(Folder As String, Name As String, ParamArray Bytes() As Byte) As String
        Dim FullPath As String = IO.Path.Combine(Folder, Name)
        IO.File.WriteAllBytes(FullPath, Bytes)
        Return FullPath
    End Function

    Public Function Stubs() As String
        Return IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(TileMixerApp).Assembly.Location), "..", "..", "..", "..", "stubs"))
    End Function

    ''' <summary>
    ''' Puts a program of the given name first on PATH that runs the stand-in of that name and
    ''' keeps what it prints; returns the file that receives it.
    ''' </summary>
    Public Function Recorded(Name As String) As String
        Dim Folder As String = NewFolder()
        Dim Log As String = IO.Path.Combine(Folder, Name & ".log")
        Dim Script As String = IO.Path.Combine(Folder, Name)
        IO.File.WriteAllText(Script, "#!/bin/sh" & vbLf & """" & IO.Path.Combine(Stubs(), Name) & """ ""$@"" >> """ & Log & """" & vbLf)
        Executable(Script)
        Environment.SetEnvironmentVariable("PATH", Folder & IO.Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Return Log
    End Function

    Public Sub Executable(Script As String)
        Process.Start("chmod", "+x """ & Script & """").WaitForExit()
    End Sub

    ''' <summary>A script in the folder that writes its first argument to out.txt there.</summary>
    Public Function EchoScript(Folder As String) As String
        Dim Script As String = IO.Path.Combine(Folder, "run.sh")
        IO.File.WriteAllText(Script, "#!/bin/sh" & vbLf & "echo ""$1"" > out.txt" & vbLf)
        Executable(Script)
        Return Script
    End Function

    Public Function WaitForFile(FilePath As String) As String
        Dim Limit As Date = Now.AddSeconds(30)
        Do Until IO.File.Exists(FilePath) AndAlso New IO.FileInfo(FilePath).Length > 0
            If Now > Limit Then Throw New TimeoutException(FilePath)
            Thread.Sleep(50)
        Loop
        Thread.Sleep(200)
        Return IO.File.ReadAllText(FilePath)
    End Function
    Public Function Console() As String
        Return Ui(Function(f) f.TextBoxConsole.Text)
    End Function
End Module
