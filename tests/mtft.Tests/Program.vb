Imports System.Reflection

''' <summary>
''' Starts mtft as mtft.exe does, with My.Application.Run on a thread of its own in an empty
''' folder, and reaches its forms through the default instances that thread holds. Message boxes
''' are answered from a WinForms timer on that thread; their texts are kept in Said.
''' </summary>
Public NotInheritable Class Program
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "mtft-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Said As New List(Of String)
    Public Reply As DialogResult = DialogResult.OK
    Public Main As main
    Private ReadOnly thread As Thread

    Public Sub New(Optional data As String = Nothing)
        Directory.CreateDirectory(Path.GetDirectoryName(DataFile))
        If data IsNot Nothing Then File.WriteAllText(DataFile, data)
        Environment.CurrentDirectory = Folder
        Dim ready As New ManualResetEventSlim()
        thread = New Thread(Sub()
                                Main = Global.mtft.My.MyProject.Forms.main
                                AddHandler Main.Load, Sub() ready.Set()
                                Dim answer As New Windows.Forms.Timer With {.Interval = 50}
                                AddHandler answer.Tick, AddressOf Answer_box
                                answer.Start()
                                Global.mtft.My.MyProject.Application.Run(New String() {})
                            End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.IsBackground = True
        thread.Start()
        ready.Wait(20000)
    End Sub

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

    ''' <summary>Runs the code on the program's thread and waits for it.</summary>
    Public Sub Ui(code As Action)
        Main.Invoke(code)
    End Sub

    Public Function Ui(Of T)(code As Func(Of T)) As T
        Return CType(Main.Invoke(code), T)
    End Function

    ''' <summary>Selects and focuses the row of the main list, as a click on it does.</summary>
    Public Sub Pick(row As Integer)
        Ui(Sub()
               Main.lv.Items(row).Selected = True
               Main.lv.Items(row).Focused = True
           End Sub)
    End Sub

    Public Function Cell(row As Integer, column As Integer) As String
        Return Ui(Function() Main.lv.Items(row).SubItems(column).Text)
    End Function

    Public Function Tasks() As DataTable
        Return Ui(Function() Main.ds_mtft.Tables("dt_task"))
    End Function

    Private Sub Answer_box(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Said.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.DialogResult = Reply
            End If
        Next
    End Sub

    ''' <summary>Ends the program through its tray menu's exit.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If thread.IsAlive Then
            Main.BeginInvoke(Sub() Main.cm2_exit.PerformClick())
            thread.Join(20000)
        End If
    End Sub
End Class
