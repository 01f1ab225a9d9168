Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts mtft as mtft.exe does, with My.Application.Run on a thread of its own in an empty
''' folder, and reaches its forms through the default instances that thread holds. Message boxes
''' and the colour dialog are answered with Reply from a WinForms timer on that thread; the
''' message texts are kept in Said.
''' </summary>
Friend NotInheritable Class Program
    Implements IDisposable

    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    Public Shared ReadOnly Sound As String = Path.Combine(Path.GetTempPath(), "mtft-sound.raw")
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "mtft-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Said As New List(Of String)
    Public Reply As DialogResult = DialogResult.OK
    ''' <summary>The form that a closing dialog activates again, as a window manager does.</summary>
    Public Reactivate As Form
    Public Main As main
    Public Forms As Global.mtft.My.MyProject.MyForms
    Private ReadOnly thread As Thread
    Private ReadOnly jobs As New Concurrent.ConcurrentQueue(Of Action)
    Private busy As Boolean

    ''' <summary>
    ''' Settings go to a folder of the tests' own, and the sound device writes to the file Sound.
    ''' </summary>
    Shared Sub New()
        Dim home = Path.Combine(Path.GetTempPath(), "mtft-home-" & Guid.NewGuid().ToString("N"))
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", home)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", home)
        Directory.CreateDirectory(home)
        Dim alsa = Path.Combine(home, "alsa.conf")
        File.WriteAllText(alsa, "pcm.!default { type file slave.pcm { type null } file """ & Sound & """ format ""raw"" }")
        Environment.SetEnvironmentVariable("ALSA_CONFIG_PATH", alsa)
    End Sub

    ''' <summary>Starts the program on the given data file, or on none, in English with no sound.</summary>
    Public Sub New(Optional data As String = Nothing)
        Directory.CreateDirectory(Path.GetDirectoryName(DataFile))
        If data IsNot Nothing Then File.WriteAllText(DataFile, data)
        Environment.CurrentDirectory = Folder
        Global.mtft.My.Settings.language = language.English_L
        Global.mtft.My.Settings.s_notifi = False
        Dim ready As New ManualResetEventSlim()
        thread = New Thread(Sub()
                                Forms = Global.mtft.My.MyProject.Forms
                                Main = Forms.main
                                Dim run As New Windows.Forms.Timer With {.Interval = 20}
                                Dim answer As New Windows.Forms.Timer With {.Interval = 20}
                                AddHandler run.Tick, AddressOf Run_job
                                AddHandler answer.Tick, AddressOf Answer_dialog
                                AddHandler Main.Load, Sub()
                                                          run.Start()
                                                          answer.Start()
                                                          ready.Set()
                                                      End Sub
                                Global.mtft.My.MyProject.Application.Run(New String() {})
                            End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.IsBackground = True
        thread.Start()
        ready.Wait(20000)
    End Sub

    ''' <summary>Starts the program, lets setup fill its task table, exits and returns the file written.</summary>
    Public Shared Function Saved(setup As Action(Of DataTable)) As String
        Using p As New Program()
            p.Ui(Sub() setup(p.Tasks()))
            p.Dispose()
            Return File.ReadAllText(p.DataFile)
        End Using
    End Function

    Public ReadOnly Property DataFile As String
        Get
            Return Path.Combine(Folder, "Users", Environment.UserName, "Documents", "mtft", "ds_mtft.xml")
        End Get
    End Property

    Public ReadOnly Property Ended As Boolean
        Get
            Return thread.Join(20000)
        End Get
    End Property

    ''' <summary>
    ''' Runs the code on the program's thread, from a timer, and waits for it. Control.Invoke is
    ''' not used: under Mono it can run the code on the calling thread.
    ''' </summary>
    Public Sub Ui(code As Action)
        Dim done As New ManualResetEventSlim()
        Dim failure As Exception = Nothing
        jobs.Enqueue(Sub()
                         Try
                             code()
                         Catch ex As Exception
                             failure = ex
                         End Try
                         done.Set()
                     End Sub)
        Assert.True(done.Wait(20000), "the program's thread did not run the code")
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Public Function Ui(Of T)(code As Func(Of T)) As T
        Dim result As T
        Ui(Sub() result = code())
        Return result
    End Function

    ''' <summary>Adds tasks with these names, as the new task dialog does.</summary>
    Public Sub Add(ParamArray names() As String)
        Ui(Sub()
               For Each name In names
                   Dim row = Tasks().NewRow()
                   row("name") = name
                   Tasks().Rows.Add(row)
               Next
               Main.Update_listview()
           End Sub)
    End Sub

    ''' <summary>Selects and focuses a row of a list, as a click on it does.</summary>
    Public Sub Pick(row As Integer, Optional list As Func(Of ListView) = Nothing)
        Ui(Sub()
               Dim item = If(list Is Nothing, Main.lv, list()).Items(row)
               item.Selected = True
               item.Focused = True
           End Sub)
    End Sub

    ''' <summary>Sets a countdown of these minutes on the first task, through the set timer dialog.</summary>
    Public Sub Countdown(minutes As Integer)
        Pick(0)
        Click(Function() Main.cm_set_timer)
        Ui(Sub()
               Forms.timer_f.n_h.Value = 0
               Forms.timer_f.n_m.Value = minutes
           End Sub)
        Click(Function() Forms.timer_f.bt_start)
    End Sub

    ''' <summary>Clicks a menu item or button on the program's thread.</summary>
    Public Sub Click(item As Func(Of Object))
        Ui(Sub() item().PerformClick())
    End Sub

    Public Function Cell(row As Integer, column As Integer) As String
        Return Ui(Function() Main.lv.Items(row).SubItems(column).Text)
    End Function

    Public Function Tasks() As DataTable
        Return Main.ds_mtft.Tables("dt_task")
    End Function

    ''' <summary>Raises an event of a control or component through its own On... method.</summary>
    Public Sub Raise(target As Func(Of Object), method As String, args As EventArgs)
        Ui(Sub()
               Dim o = target()
               o.GetType().GetMethod(method, Hidden, Nothing, {args.GetType()}, Nothing).Invoke(o, {args})
           End Sub)
    End Sub

    ''' <summary>Moves a stopwatch of the program on by the given minutes, as if they had gone by.</summary>
    Public Shared Sub Pass(watch As Stopwatch, minutes As Double)
        Dim elapsed = GetType(Stopwatch).GetField("elapsed", Hidden)
        elapsed.SetValue(watch, CLng(elapsed.GetValue(watch)) + CLng(minutes * 60 * Stopwatch.Frequency))
    End Sub

    Public Shared Sub Wait(until As Func(Of Boolean))
        Assert.True(SpinWait.SpinUntil(until, 10000))
    End Sub

    ''' <summary>Runs the next job unless one is running; a modal dialog of a job goes on ticking.</summary>
    Private Sub Run_job(sender As Object, e As EventArgs)
        Dim job As Action = Nothing
        If Not busy AndAlso jobs.TryDequeue(job) Then
            busy = True
            job()
            busy = False
        End If
    End Sub

    Private Sub Answer_dialog(sender As Object, e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            If f.Visible AndAlso (f.GetType().Name = "MessageBoxForm" OrElse f.GetType().Name = "DialogForm") Then
                Dim text = f.GetType().GetField("msgbox_text", Hidden)
                If text IsNot Nothing Then Said.Add(CStr(text.GetValue(f)))
                If Reactivate IsNot Nothing Then GetType(Form).GetMethod("OnActivated", Hidden).Invoke(Reactivate, {EventArgs.Empty})
                f.DialogResult = Reply
            End If
        Next
    End Sub

    ''' <summary>Ends the program through its tray menu's exit.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If thread.IsAlive Then
            Click(Function() Main.cm2_exit)
            thread.Join(20000)
        End If
    End Sub
End Class
