Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs DarkOwl's forms for the tests as the program joins them: the default instances (My.Forms),
''' all on one thread, with the program folder (Application.StartupPath) beside the tests and
''' log.txt in a folder of each start's own.
''' </summary>
Friend Module ProgramHelper

    Friend ReadOnly ProgramFolder As String = Application.StartupPath & Path.DirectorySeparatorChar
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly FormsThread As Thread = StartFormsThread()

    Friend ReadOnly Property Settings As Global.DarkOwl.My.MySettings
        Get
            Return Global.DarkOwl.My.MySettings.Default
        End Get
    End Property

    Friend ReadOnly Property Forms As Global.DarkOwl.My.MyProject.MyForms
        Get
            Return Global.DarkOwl.My.MyProject.Forms
        End Get
    End Property

    Private Function StartFormsThread() As Thread
        Dim worker As New Thread(Sub()
                                     For Each action As Action In Work.GetConsumingEnumerable()
                                         action()
                                     Next
                                 End Sub)
        worker.IsBackground = True
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
        Return worker
    End Function

    Friend Sub EndFormsThread()
        Work.CompleteAdding()
        FormsThread.Join()
    End Sub

    ''' <summary>
    ''' Runs body on the forms' thread and rethrows what it throws.
    ''' </summary>
    Friend Sub OnFormsThread(ByVal body As Action)
        Dim failure As Exception = Nothing
        Using finished As New ManualResetEventSlim
            Work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             finished.Set()
                         End Try
                     End Sub)
            finished.Wait()
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' The program folder as a new install has it, with an idle icon (20x20), an alarm icon (30x30)
    ''' and a music file, and the settings at their defaults.
    ''' </summary>
    Friend Sub ResetProgramFolder()
        For Each folder As String In {"alarms", "languages", "music", "icons"}
            If Directory.Exists(ProgramFolder & folder) Then Directory.Delete(ProgramFolder & folder, True)
            Directory.CreateDirectory(ProgramFolder & folder)
        Next
        For Each theme As String In Directory.GetDirectories(ProgramFolder & "themes")
            If Path.GetFileName(theme) <> "Midnight Glow" Then Directory.Delete(theme, True)
        Next
        SavePicture(ProgramFolder & "icons/idle.png", 20, Color.Gray)
        SavePicture(ProgramFolder & "icons/bell.png", 30, Color.Orange)
        File.WriteAllText(ProgramFolder & "music/song.mp3", "music")
        ' Mono's Settings.Reset() keeps values that a run before this one saved.
        For Each setting As Configuration.SettingsProperty In Settings.Properties
            Settings(setting.Name) = Convert.ChangeType(setting.DefaultValue, setting.PropertyType)
        Next
        LanguageDataManager.Modifications.Clear()
    End Sub

    Friend Sub SavePicture(ByVal path As String, ByVal size As Integer, ByVal colour As Color)
        Using picture As New Bitmap(size, size)
            Using g As Graphics = Graphics.FromImage(picture)
                g.Clear(colour)
            End Using
            picture.Save(path, Imaging.ImageFormat.Png)
        End Using
    End Sub

    ''' <summary>
    ''' Starts DarkOwl's main window afresh, as the program does, and waits for its first tick.
    ''' </summary>
    Friend Function StartProgram() As MainForm
        Forms.MainForm = Nothing
        Dim workFolder As String = Path.Combine(Path.GetTempPath(), "darkowl-run-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(workFolder)
        Environment.CurrentDirectory = workFolder
        Dim main As MainForm = Forms.MainForm
        main.Show()
        Pump(100)
        Return main
    End Function

    Friend Sub Pump(ByVal milliseconds As Integer)
        WaitFor(Function() False, milliseconds / 1000)
    End Sub

    ''' <summary>
    ''' Handles events until done says so; False when it has not after timeout seconds.
    ''' </summary>
    Friend Function WaitFor(ByVal done As Func(Of Boolean), Optional ByVal timeout As Double = 5) As Boolean
        Dim until As Date = Now.AddSeconds(timeout)
        Do Until done()
            If Now > until Then Return False
            Application.DoEvents()
            Thread.Sleep(1)
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Calls open, which shows modal dialogs, and runs each body in turn on the next dialog that
    ''' shows, as a user at the dialog would. A dialog that its body leaves open is closed, as is one
    ''' beyond the bodies, and what a body throws is rethrown once open returns.
    ''' </summary>
    Friend Sub InDialog(ByVal open As Action, ByVal ParamArray bodies() As Action(Of Form))
        Dim seen As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()
        Dim shown As New List(Of Form)
        Dim failure As Exception = Nothing
        Dim answered As Integer = 0
        Dim watch As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler watch.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso Not seen.Contains(f))
                                   If dialog Is Nothing Then Return
                                   seen.Add(dialog)
                                   shown.Add(dialog)
                                   answered += 1
                                   If answered = bodies.Length Then watch.Stop()
                                   Try
                                       Pump(50)
                                       If answered > bodies.Length Then Throw New InvalidOperationException("A dialog showed that was not expected: " & dialog.Text)
                                       bodies(answered - 1)(dialog)
                                   Catch ex As Exception
                                       If failure Is Nothing Then failure = ex
                                   Finally
                                       If Not dialog.IsDisposed AndAlso dialog.Visible Then dialog.Close()
                                   End Try
                               End Sub
        watch.Start()
        Try
            open()
        Finally
            watch.Dispose()
            ' The program leaves its closed dialogs to the finalizer, which under Mono fails once
            ' their owner is gone; they are disposed here while it still stands. A file or folder
            ' dialog's form stays: its dialog shows it again.
            For Each dialog As Form In shown
                If dialog.GetType().DeclaringType IsNot GetType(CommonDialog) Then dialog.Dispose()
            Next
        End Try
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
        Assert.Equal(bodies.Length, answered)
    End Sub

    ''' <summary>
    ''' The text of a message box (Mono's MessageBoxForm keeps it in msgbox_text).
    ''' </summary>
    Friend Function MessageText(ByVal dialog As Form) As String
        Dim field As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return CStr(field.GetValue(dialog))
    End Function

    Friend Sub ClickButton(ByVal dialog As Control, ByVal caption As String)
        FindControls(Of Button)(dialog).First(Function(b) b.Text.Replace("&", "") = caption).PerformClick()
    End Sub

    ''' <summary>
    ''' Types a full path in a file dialog's name box and clicks its Open or Save button.
    ''' </summary>
    Friend Sub ChooseFile(ByVal dialog As Form, ByVal fullPath As String)
        FindControls(Of ComboBox)(dialog).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fullPath
        FindControls(Of Button)(dialog).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
    End Sub

    Friend Function FindControls(Of T As Control)(ByVal parent As Control) As List(Of T)
        Dim found As New List(Of T)
        For Each child As Control In parent.Controls
            If TypeOf child Is T Then found.Add(CType(child, T))
            found.AddRange(FindControls(Of T)(child))
        Next
        Return found
    End Function

    ''' <summary>
    ''' What body hands to the desktop's opener. With no desktop found, xdg-open passes an address or
    ''' a folder to $BROWSER, here a script that writes it to a file; the opener runs apart, so the
    ''' file is waited for.
    ''' </summary>
    Friend Function OpenedInShell(ByVal body As Action) As String
        Dim opened As String = Path.Combine(Path.GetTempPath(), "darkowl-opened-" & Guid.NewGuid().ToString("N"))
        Dim script As String = opened & ".sh"
        File.WriteAllText(script, "echo ""$1"" > """ & opened & ".part"" && mv """ & opened & ".part"" """ & opened & """" & vbLf)
        Environment.SetEnvironmentVariable("BROWSER", "sh " & script)
        body()
        If Not WaitFor(Function() File.Exists(opened)) Then Return ""
        Return File.ReadAllText(opened).TrimEnd()
    End Function

    ''' <summary>
    ''' Trace lines written while body runs (the media player stand-in writes what it is told).
    ''' </summary>
    Friend Function TraceOf(ByVal body As Action) As String
        Dim lines As New StringWriter
        Dim listener As New TextWriterTraceListener(lines)
        Trace.Listeners.Add(listener)
        Try
            body()
        Finally
            Trace.Listeners.Remove(listener)
        End Try
        Return lines.ToString()
    End Function

End Module

<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramEnd)
End Class

''' <summary>
''' Closes DarkOwl's forms and ends their thread once the tests are done, so the test domain unloads.
''' </summary>
Public Class ProgramEnd
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        OnFormsThread(Sub() Forms.MainForm = Nothing)
        EndFormsThread()
    End Sub
End Class
