''' <summary>
''' Starts a timer for one task chosen through the shared id_task, with hours and minutes taken from
''' two number boxes. Start_timer asks main whether the task already has a timer. If not, it starts
''' a new Stopwatch in main's Set_timer array and records its slot and total minutes under the task
''' id. Activation shows the task name with a language prefix, and Enter in either box starts the
''' timer while Escape only hides the form.
''' </summary>
Public Class timer_f

    Public Shared timer_self As Stopwatch
    Public h, m As Single
    ''' <summary>
    ''' -1 means no task is chosen, and Start_timer then returns without doing anything.
    ''' </summary>
    Public Shared id_task As Integer = -1
    Private Sub bt_cancel_Click(sender As Object, e As EventArgs) Handles bt_cancel.Click
        Me.Hide()
        id_task = -1
    End Sub

    Private Sub Start_timer_Click(sender As Object, e As EventArgs) Handles bt_start.Click
        Start_timer()
    End Sub

    Private Sub timer_f_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Dim text_set As String
        ' Norwegian_L picks the Norwegian prefix; any other value picks English.
        If My.Settings.language = language.Norwegian_L Then
            text_set = "Oppgave: "
        Else
            text_set = "Task: "
        End If
        If id_task <> -1 Then
            For i = 0 To main.ds_mtft.Tables(0).Rows.Count - 1 Step 1
                If main.ds_mtft.Tables(0).Rows(i)("id") = id_task Then
                    lb_task.Text = text_set + main.ds_mtft.Tables(0).Rows(i)("name")
                End If
            Next

        End If

    End Sub
    ''' <summary>
    ''' Enter starts the timer; Escape only hides the dialog.
    ''' </summary>
    Private Sub n_m_KeyPress(sender As Object, e As KeyPressEventArgs) Handles n_m.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Start_timer()
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            Me.Hide()

        End If
    End Sub
    Sub Start_timer()
        h = n_h.Value
        m = n_m.Value
        ' Total minutes, e.g. 1 hour and 30 minutes gives 1 * 60 + 30 = 90.
        Dim v_h_m As Integer = CInt(h * 60 + m)
        Dim j, r As Integer

        If id_task <> -1 Then ' check if id_task is ok or break then can chg id_task 
            j = main.Check_runtimer(id_task)
            r = main.Check_settimer(id_task)
        Else
            'no thing
            Exit Sub
        End If



        ' Both checks must return -1 before a timer starts. The ReDim below grows Set_timer only
        ' when cnt_stimer has passed its upper bound, e.g. bound 2 and count 3 resize it to hold
        ' index 3.
        If r = -1 And j = -1 Then
            'turn on timer
            If main.cnt_stimer > UBound(main.Set_timer) Then ReDim Preserve main.Set_timer(main.cnt_stimer)
            main.Set_timer(main.cnt_stimer) = New Stopwatch()
            main.Set_timer(main.cnt_stimer).Start()
            'save timer
            main.lookup_settimer.Add(id_task, main.cnt_stimer)
            main.lookup_settimer_value.Add(id_task, v_h_m)
            main.cnt_stimer += 1
            ' Clearing id_task means a repeated Start does nothing until a task is chosen again.
            id_task = -1
            Me.Hide()

            main.Revarse()
        Else
            MsgBox("Task is running, do you want stop it?")
            Me.Text = j.ToString + " , " + r.ToString + " , " + id_task.ToString
        End If
    End Sub

    Private Sub n_h_KeyPress(sender As Object, e As KeyPressEventArgs) Handles n_h.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Start_timer()
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            Me.Hide()

        End If
    End Sub

    Private Sub timer_f_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        n_m.Focus()
    End Sub
End Class
