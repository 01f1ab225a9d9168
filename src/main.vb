Imports System.IO
Imports System.Globalization

Public Class main
    Public ds_mtft As New DataSet
    ''' <summary>
    ''' Each array starts with 31 slots, indices 0 to 30, and grows when its counter passes the end.
    ''' cnt_rtimer and cnt_stimer give the slot used by the next start.
    ''' </summary>
    Public Run_timer(30) As Stopwatch
    Public Set_timer(30) As Stopwatch
    ''' <summary>
    ''' Maps task id to its slot in Run_timer. lookup_settimer does the same for Set_timer. A task
    ''' counts as running only while its id is a key here.
    ''' </summary>
    Public lookup_runtimer As New SortedList(Of Integer, Integer)
    Public lookup_settimer As New SortedList(Of Integer, Integer)
    ''' <summary>
    ''' Maps task id to the countdown length in minutes. Revarse compares it with
    ''' Elapsed.TotalMinutes of the matching Set_timer slot.
    ''' </summary>
    Public lookup_settimer_value As New SortedList(Of Integer, Integer)
    Public today As Date
    Public today_works As New SortedList(Of Integer, Stopwatch)
    Public week_works As New SortedList(Of Integer, Stopwatch)
    Public cnt_rtimer As Integer = 0
    Public cnt_stimer As Integer = 0
    Dim cform As Boolean = False
    Public Const Norwegian_L As Integer = 1
    Public Const English_L As Integer = 2
    Public dir As String
    Private Sub main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dir = Get_directory()
        lv.View = View.Details
        lv.GridLines = True
        Dim fileinfo = New FileInfo(Path.Combine(dir, "ds_mtft.xml"))

        ' On first run a default dataset is written with its schema. The directory is created
        ' first, since WriteXml needs the folder to exist.
        If (fileinfo.Exists = False) Then
            func_mtfat.Write_default_Dataset()
            My.Computer.FileSystem.CreateDirectory(dir)
            ds_mtft.WriteXml(Path.Combine(dir, "ds_mtft.xml"), XmlWriteMode.WriteSchema)
        End If
        ' ReadSchema restores the column types, so l_day and l_week come back as dates for the
        ' casts in Check_ttime.
        ds_mtft.ReadXml(Path.Combine(dir, "ds_mtft.xml"), XmlReadMode.ReadSchema)
        ' Any stored language other than Norwegian_L selects English.
        If My.Settings.language = Norwegian_L Then
            cm_change_l.SelectedIndex = 0
        Else
            cm_change_l.SelectedIndex = 1
        End If
        cm_sound_notifi.Checked = My.Settings.s_notifi
        language.Change_language()
        lv.BackColor = My.Settings.form_color
        lv.ForeColor = My.Settings.font_color

        ' Totals are reset before the first list fill so stale day and week values are not shown.
        Check_ttime()
        Update_listview()
        timer_status.Enabled = True
        timer_revarse.Enabled = True
        timer_save.Enabled = True
        timer_status.Start()
        timer_revarse.Start()
        timer_save.Start()
    End Sub
    Public Function Get_directory() As String
        Dim allDrives() As DriveInfo = DriveInfo.GetDrives()
        Dim dr As String = String.Empty
        Dim u_name As String = Environment.UserName

        ' If several drives have a Windows folder, the last one in the list wins. If none does, dr
        ' stays empty and the path is relative.
        For Each d As DriveInfo In allDrives
            If (Directory.Exists(d.Name + "\Windows")) Then
                dr = d.Name
            End If
        Next
        ' For drive "C:\" this gives "C:\Users\" + u_name + "\Documents\mtft". Callers add the
        ' file name with Path.Combine, so the same path is used on every platform.
        Return Path.Combine(dr, "Users", u_name, "Documents", "mtft")
    End Function
    ''' <summary>
    ''' Returns the Run_timer slot for the id, or -1 when it has no running stopwatch.
    ''' Check_settimer does the same for Set_timer.
    ''' </summary>
    Public Function Check_runtimer(ByVal id As Integer) As Integer
        Dim key, value As Integer

        If Me.lookup_runtimer.ContainsKey(id) = True Then
            key = Me.lookup_runtimer.IndexOfKey(id)
            value = Me.lookup_runtimer.Values(key)
        Else
            value = -1
        End If
        Return value
    End Function

    Public Function Check_settimer(ByVal id As Integer) As Integer
        Dim key, value As Integer

        If Me.lookup_settimer.ContainsKey(id) = True Then
            key = Me.lookup_settimer.IndexOfKey(id)
            value = Me.lookup_settimer.Values(key)
        Else
            value = -1
        End If
        Return value
    End Function

    ''' <summary>
    ''' Clears tm_day when the stored day differs from today, and tm_week when the week numbers
    ''' differ. The matching date is set to today so each reset happens once.
    ''' </summary>
    Public Sub Check_ttime()
        Dim l_day As Date
        Dim l_week As Date
        Dim w_num As Integer

        For lp As Integer = 0 To Me.ds_mtft.Tables("dt_task").Rows.Count - 1
            l_day = Me.ds_mtft.Tables("dt_task").Rows(lp).Item("l_day")
            l_week = Me.ds_mtft.Tables("dt_task").Rows(lp).Item("l_week")
            w_num = Me.Get_week_number(l_week)

            If (l_day.Date <> Now.Date) Then
                Me.ds_mtft.Tables("dt_task").Rows(lp).Item("tm_day") = 0
                Me.ds_mtft.Tables("dt_task").Rows(lp).Item("l_day") = Now.Date
            End If

            If (w_num <> Get_week_number(Now.Date)) Then
                Me.ds_mtft.Tables("dt_task").Rows(lp).Item("tm_week") = 0
                Me.ds_mtft.Tables("dt_task").Rows(lp).Item("l_week") = Now.Date
            End If
        Next
    End Sub

    ''' <summary>
    ''' Column 5 holds the task id. The click handlers and both timers read it back to find the
    ''' dataset row, so it must stay at that index. Column 6 is left empty for the status text.
    ''' </summary>
    Public Sub Update_listview()
        Me.lv.Items.Clear()
        Dim i_id As Integer
        Dim lv_item As ListViewItem

        For lp As Integer = 0 To Me.ds_mtft.Tables("dt_task").Rows.Count - 1
            Dim s_arry(6) As String
            i_id = Me.ds_mtft.Tables(0).Rows(lp).Item("id")
            s_arry(0) = (lp + 1).ToString
            s_arry(1) = Me.ds_mtft.Tables(0).Rows(lp).Item("name")
            s_arry(2) = Me.ds_mtft.Tables(0).Rows(lp).Item("spent_m").ToString + " min"

            ' Zero day or week totals are shown as blank cells rather than "0 min".
            If Me.ds_mtft.Tables(0).Rows(lp).Item("tm_day") = 0 Then
                s_arry(3) = ""
            Else
                s_arry(3) = Me.ds_mtft.Tables(0).Rows(lp).Item("tm_day").ToString + " min"
            End If

            If Me.ds_mtft.Tables(0).Rows(lp).Item("tm_week") = 0 Then
                s_arry(4) = ""
            Else
                s_arry(4) = Me.ds_mtft.Tables(0).Rows(lp).Item("tm_week").ToString + " min"
            End If

            s_arry(5) = i_id.ToString
            s_arry(6) = ""

            lv_item = New ListViewItem(s_arry)

            ' Tasks with a running stopwatch are shown green. Countdown rows are coloured by
            ' Revarse.
            If Me.lookup_runtimer.Count <> 0 Then
                For lpp As Integer = 0 To Me.lookup_runtimer.Count - 1
                    If Me.lookup_runtimer.Keys(lpp) = i_id Then
                        lv_item.BackColor = Color.LightGreen
                    End If
                Next
            End If

            Me.lv.Items.Add(lv_item)
        Next
    End Sub

    Private Sub cm_new_task_Click(sender As Object, e As EventArgs) Handles cm_new_task.Click
        new_task.Show()
    End Sub

    Private Sub Cm_start_task_Click(sender As Object, e As EventArgs) Handles cm_start_task.Click
        Dim id_n As Integer
        If lv.SelectedItems.Count <= 0 Then
            MsgBox("select item", MsgBoxStyle.Information)
            Return
        End If
        id_n = lv.Items(lv.FocusedItem.Index).SubItems(5).Text
        lv.Items(lv.FocusedItem.Index).BackColor = Color.LightGreen
        lv.SelectedItems.Clear()

        ' A task with a countdown from the set timer form or a running stopwatch cannot get
        ' another stopwatch.
        If Me.Check_settimer(id_n) <> -1 Or Me.Check_runtimer(id_n) <> -1 Then
            MsgBox("timer is running")
            Return
        End If


        ' The stopwatch is stored, the id is mapped to its slot, then the counter moves on.
        If Me.cnt_rtimer > UBound(Me.Run_timer) Then ReDim Preserve Me.Run_timer(Me.cnt_rtimer)
        Me.Run_timer(Me.cnt_rtimer) = New Stopwatch()
        Me.Run_timer(Me.cnt_rtimer).Start()
        Me.lookup_runtimer.Add(id_n, Me.cnt_rtimer)
        Me.cnt_rtimer = Me.cnt_rtimer + 1

        Dim today_work As Stopwatch

        ' The stopwatch is added only on the first start of an id and is not replaced later.
        If Me.today_works.ContainsKey(id_n) = False Then
            today_work = New Stopwatch()
            today_work.Start()
            Me.today_works.Add(id_n, today_work)
        End If
    End Sub

    Private Sub Cm_stop_task_Click(sender As Object, e As EventArgs) Handles cm_stop_task.Click
        If Me.lv.SelectedItems.Count <= 0 Then
            MsgBox("Please select item", MsgBoxStyle.Information)
        Else
            Dim u_id, key_runtimer, key_settimer, value_timer As Integer
            Dim elapsedTime As TimeSpan
            u_id = Me.lv.Items(Me.lv.FocusedItem.Index).SubItems(5).Text
            Me.lv.SelectedItems.Clear()
            key_runtimer = Me.lookup_runtimer.IndexOfKey(u_id)
            key_settimer = Me.lookup_settimer.IndexOfKey(u_id)


            ' IndexOfKey gives -1 for an id not in the lookup. A task may have a countdown, a
            ' stopwatch, or both.
            If key_runtimer = -1 And key_settimer = -1 Then
                MsgBox("This task is not running")
            Else
                If key_settimer <> -1 Then
                    value_timer = Me.lookup_settimer.Values(key_settimer)
                    elapsedTime = Me.Set_timer(value_timer).Elapsed
                    Me.Set_timer(value_timer).Reset()
                    Me.lookup_settimer.Remove(u_id)
                    Me.lookup_settimer_value.Remove(u_id)
                End If

                ' This block runs after the countdown block. When both exist, the Run_timer
                ' reading replaces the countdown reading in elapsedTime.
                If key_runtimer <> -1 Then
                    value_timer = Me.lookup_runtimer.Values(key_runtimer)
                    elapsedTime = Me.Run_timer(value_timer).Elapsed
                    Me.Run_timer(value_timer).Reset()
                    Me.lookup_runtimer.Remove(u_id)
                End If

                For lp As Integer = 0 To (Me.ds_mtft.Tables(0).Rows.Count - 1)
                    Dim spent_m, t_day, t_week As Integer
                    Dim l_day As Date
                    Dim l_week As Integer
                    If (Me.ds_mtft.Tables(0).Rows(lp).Item("id") = u_id) Then
                        spent_m = Me.ds_mtft.Tables(0).Rows(lp).Item("spent_m")
                        l_day = Me.ds_mtft.Tables(0).Rows(lp).Item("l_day")
                        t_day = Me.ds_mtft.Tables(0).Rows(lp).Item("tm_day")

                        If l_day.Date = Now.Date Then
                            Me.ds_mtft.Tables(0).Rows(lp).Item("tm_day") = (t_day + elapsedTime.TotalMinutes)
                        Else
                            Me.ds_mtft.Tables(0).Rows(lp).Item("l_day") = Now.Date
                            Me.ds_mtft.Tables(0).Rows(lp).Item("tm_day") = elapsedTime.TotalMinutes
                        End If

                        Me.ds_mtft.Tables(0).Rows(lp).Item("spent_m") = elapsedTime.TotalMinutes + spent_m
                        l_week = Me.Get_week_number(ds_mtft.Tables(0).Rows(lp).Item("l_week"))
                        t_week = Me.ds_mtft.Tables(0).Rows(lp).Item("tm_week")

                        If l_week = Me.Get_week_number(DateTime.Now) Then
                            Me.ds_mtft.Tables(0).Rows(lp).Item("tm_week") = t_week + elapsedTime.TotalMinutes
                        Else
                            Me.ds_mtft.Tables(0).Rows(lp).Item("l_week") = Now.Date
                            Me.ds_mtft.Tables(0).Rows(lp).Item("tm_week") = elapsedTime.TotalMinutes
                        End If

                        Me.lv.Items(Me.lv.FocusedItem.Index).BackColor = Color.White
                        Me.lv.Items(Me.lv.FocusedItem.Index).SubItems(3).Text = (t_day + elapsedTime.TotalMinutes).ToString + "New"
                    End If
                Next
            End If
        End If
        ' Update_listview rebuilds every row, so the direct edits to the focused row above are
        ' replaced. Revarse then repaints countdown rows and their status text.
        Me.Update_listview()
        Me.Revarse()
    End Sub

    ''' <summary>
    ''' The task row is removed and a new archive row gets only name, date_create and spent_m. If
    ''' several rows match the id, the last match is used.
    ''' </summary>
    Private Sub Cm_delete_Click(sender As Object, e As EventArgs) Handles cm_delete.Click
        Dim s_no As String = " Vil du slette ?"
        Dim s_eng As String = "Do you want delete ?"
        Dim s As String
        Dim i_name As String = String.Empty
        Dim i_spent As Integer
        Dim i_row As DataRow
        Dim i_date As Date

        If My.Settings.language = English_L Then
            s = s_eng
        Else
            s = s_no
        End If

        If lv.SelectedItems.Count <= 0 Then
            MsgBox("Please select item", MsgBoxStyle.Information)
            Return
        End If

        If MsgBox(s, MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Dim row_index As Integer = -1
            For lp As Integer = 0 To Me.ds_mtft.Tables("dt_task").Rows.Count - 1
                If Me.lv.Items(Me.lv.FocusedItem.Index).SubItems(5).Text = Me.ds_mtft.Tables("dt_task").Rows(lp).Item("id") Then
                    row_index = lp
                    i_name = Me.ds_mtft.Tables("dt_task").Rows(lp).Item("name")
                    i_date = Me.ds_mtft.Tables("dt_task").Rows(lp).Item("date_create")
                    i_spent = Me.ds_mtft.Tables("dt_task").Rows(lp).Item("spent_m")
                End If
            Next

            ' row_index stays -1 when no row matches, and then nothing is removed or archived.
            If row_index <> -1 Then
                Me.ds_mtft.Tables("dt_task").Rows.RemoveAt(row_index)
                Me.lv.SelectedItems.Clear()

                i_row = Me.ds_mtft.Tables("dt_archive").NewRow()
                i_row("name") = i_name
                i_row("date_create") = i_date
                i_row("spent_m") = i_spent
                Me.ds_mtft.Tables("dt_archive").Rows.Add(i_row)
            End If
        End If
        Me.Update_listview()
    End Sub

    Private Sub Cm_rename_Click(sender As Object, e As EventArgs) Handles cm_rename.Click
        Dim s_no As String = " Vil du endre navn ?"
        Dim s_eng As String = "Do you want rename ?"
        Dim s As String

        If My.Settings.language = English_L Then
            s = s_eng
        Else
            s = s_no
        End If

        If MsgBox(s, MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            If Me.lv.SelectedItems.Count <= 0 Then
                MsgBox("Select item", MsgBoxStyle.Information)
                Return
            End If
            rename_task.id_rename = Convert.ToInt32(Me.lv.Items(Me.lv.FocusedItem.Index).SubItems(5).Text)
            rename_task.Show()
        End If
    End Sub

    ''' <summary>
    ''' Zeroes all three totals but keeps the task row and its id.
    ''' </summary>
    Private Sub Reset_task()
        Dim s_no As String = "Vil du starte på nitt oppgaven ?"
        Dim s_eng As String = "Do you want to reset the task ?"
        Dim s As String
        Dim id_task As Integer

        If My.Settings.language = English_L Then
            s = s_eng
        Else
            s = s_no
        End If

        If MsgBox(s, MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            If Me.lv.SelectedItems.Count > 0 Then
                id_task = Convert.ToInt32(lv.Items(lv.FocusedItem.Index).SubItems(5).Text)
                For lp As Integer = 0 To Me.ds_mtft.Tables("dt_task").Rows.Count - 1

                    If ds_mtft.Tables("dt_task").Rows(lp).Item("id") = id_task Then
                        Me.ds_mtft.Tables("dt_task").Rows(lp).Item("spent_m") = 0
                        Me.ds_mtft.Tables("dt_task").Rows(lp).Item("tm_day") = 0
                        Me.ds_mtft.Tables("dt_task").Rows(lp).Item("tm_week") = 0
                    End If
                Next
            Else
                MsgBox("select item")
            End If
            Me.Update_listview()
        End If
    End Sub

    Private Sub cm_reset_Click(sender As Object, e As EventArgs) Handles cm_reset.Click
        Me.Reset_task()
    End Sub

    ''' <summary>
    ''' Runs every 2000 ms. Whole minutes are shown using CInt, which rounds half to even: 90
    ''' seconds is 1.5 and shows 2, and 150 seconds is 2.5 and also shows 2.
    ''' </summary>
    Private Sub Timer_status_tick(sender As Object, e As EventArgs) Handles timer_status.Tick
        If Me.lookup_runtimer.Count = 0 Then
            Return
        End If

        Dim key, ls_value, key_lv As Integer
        Dim elapsedTime As TimeSpan

        For lp As Integer = 0 To Me.lookup_runtimer.Count - 1
            key = Me.lookup_runtimer.Keys(lp)
            ls_value = Me.lookup_runtimer.Values(lp)

            For lpp As Integer = 0 To Me.lv.Items.Count - 1
                key_lv = Convert.ToInt32(Me.lv.Items(lpp).SubItems(5).Text)
                If key_lv = key Then
                    elapsedTime = Me.Run_timer(ls_value).Elapsed
                    Me.lv.Items(lpp).SubItems(6).Text = CInt(elapsedTime.TotalMinutes)
                    Exit For
                End If
            Next
        Next
    End Sub

    Private Sub cm_visable_timer_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub cm_report_t_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' The close button hides the form to the tray icon instead of ending the program. Only the
    ''' exit menu, which sets cform first, lets the close go through.
    ''' </summary>
    Private Sub main_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Me.cform = False Then
            e.Cancel = True
            Me.Hide()
            Me.WindowState = FormWindowState.Minimized
        End If
    End Sub

    ''' <summary>
    ''' The dataset is written before cform is set and Application.Exit is called. cform must
    ''' already be True, or main_FormClosing would cancel the exit and only hide the form.
    ''' </summary>
    Private Sub cm2_exit_Click(sender As Object, e As EventArgs) Handles cm2_exit.Click
        Me.ds_mtft.WriteXml(Path.Combine(dir, "ds_mtft.xml"), XmlWriteMode.WriteSchema)
        Me.cform = True
        Me.nicon.Visible = False
        Application.Exit()
    End Sub

    Private Sub cm2_show_mtft_Click(sender As Object, e As EventArgs) Handles cm2_show_mtft.Click
        Me.Show()
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub nicon_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles nicon.MouseDoubleClick
        Me.Show()
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Runs every 30000 ms and overwrites the whole file with data and schema.
    ''' </summary>
    Private Sub timer_save_Tick(sender As Object, e As EventArgs) Handles timer_save.Tick
        Me.ds_mtft.WriteXml(Path.Combine(dir, "ds_mtft.xml"), XmlWriteMode.WriteSchema)
    End Sub

    Private Sub cm_set_timer_Click(sender As Object, e As EventArgs) Handles cm_set_timer.Click

        If Me.lv.SelectedItems.Count <= 0 Then
            MsgBox("select item")
            Return
        End If
        timer_f.id_task = Convert.ToInt32(Me.lv.Items(Me.lv.FocusedItem.Index).SubItems(5).Text)
        timer_f.Show()
        lv.SelectedItems.Clear()

    End Sub

    Public Sub Revarse()
        Dim u_id, value_settimer, t_left, value_index As Integer
        ' s_task holds the localised label placed before the task name in the alarm form.
        Dim s_name As String = "0"
        Dim s_task As String
        Dim elapsedTime As TimeSpan
        Dim temp_index As Integer
        If My.Settings.language = Norwegian_L Then
            s_task = "Oppgave: "
        Else
            s_task = "Task: "
        End If

        ' Only the first expired countdown is handled per call. It removes its own entries from
        ' both lookups, so the loop returns at once instead of going on with shifted indices. Any
        ' others expire on the next tick.
        For lp As Integer = 0 To Me.lookup_settimer.Count - 1
            u_id = Me.lookup_settimer.Keys(lp)
            value_settimer = Me.lookup_settimer.Values(lp)

            value_index = Me.lookup_settimer_value.IndexOfKey(u_id)
            t_left = Me.lookup_settimer_value.Values(value_index)
            elapsedTime = Me.Set_timer(value_settimer).Elapsed


            For index As Integer = 0 To Me.lv.Items.Count - 1
                If Me.lv.Items(index).SubItems(5).Text = u_id.ToString Then
                    temp_index = index
                    ' Status shows remaining then passed minutes, each rounded by CInt. With
                    ' t_left 25 and 10.4 minutes elapsed this gives "15 R-10 P".
                    Me.lv.Items(index).SubItems(6).Text = CInt(t_left - elapsedTime.TotalMinutes).ToString + " R-" + CInt(elapsedTime.TotalMinutes).ToString + " P"
                    Me.lv.Items(index).BackColor = Color.LightGreen
                    Exit For
                End If
            Next

            ' When remaining time reaches zero, the elapsed minutes go into spent_m, tm_day and
            ' tm_week. The row is greyed and the alarm form is shown with the task id and name.
            If t_left - elapsedTime.TotalMinutes <= 0 Then
                Me.Set_timer(value_settimer).Restart()

                For i As Integer = 0 To Me.ds_mtft.Tables("dt_task").Rows.Count - 1
                    If Me.ds_mtft.Tables("dt_task").Rows(i).Item("id") = u_id Then
                        Dim u_spent_m, t_day, t_week, l_week As Integer
                        Dim l_day As Date
                        u_spent_m = Me.ds_mtft.Tables("dt_task").Rows(i).Item("spent_m")
                        s_name = Me.ds_mtft.Tables("dt_task").Rows(i).Item("name")
                        Me.ds_mtft.Tables("dt_task").Rows(i).Item("spent_m") = elapsedTime.TotalMinutes + u_spent_m
                        l_day = Me.ds_mtft.Tables("dt_task").Rows(i).Item("l_day")
                        t_day = Me.ds_mtft.Tables("dt_task").Rows(i).Item("tm_day")

                        If l_day.Date = Now.Date Then
                            Me.ds_mtft.Tables("dt_task").Rows(i).Item("tm_day") = t_day + elapsedTime.TotalMinutes
                        Else
                            Me.ds_mtft.Tables("dt_task").Rows(i).Item("l_day") = Now.Date
                            Me.ds_mtft.Tables("dt_task").Rows(i).Item("tm_day") = elapsedTime.TotalMinutes
                        End If

                        l_week = Me.Get_week_number(ds_mtft.Tables(0).Rows(i).Item("l_week"))
                        t_week = Me.ds_mtft.Tables("dt_task").Rows(i).Item("tm_week")

                        If l_week = Me.Get_week_number(DateTime.Now) Then
                            Me.ds_mtft.Tables("dt_task").Rows(i).Item("tm_week") = t_week + elapsedTime.TotalMinutes
                        Else
                            Me.ds_mtft.Tables("dt_task").Rows(i).Item("l_week") = Now.Date
                            Me.ds_mtft.Tables("dt_task").Rows(i).Item("tm_week") = elapsedTime.TotalMinutes
                        End If
                    End If
                Next
                run_alarm.Show()
                run_alarm.id_alarm = u_id
                run_alarm.id.Text = s_task + s_name
                Me.lookup_settimer.Remove(u_id)
                Me.lookup_settimer_value.Remove(u_id)
                Me.Update_listview()
                Me.lv.Items(temp_index).BackColor = Color.Gray
                Return
            End If
        Next
    End Sub

    Private Sub Timer_revarse_Tick(sender As Object, e As EventArgs) Handles timer_revarse.Tick
        Me.Revarse()
    End Sub

    ''' <summary>
    ''' Callable from other forms. Only spent_m is increased, not tm_day or tm_week. For an id that
    ''' is not running, elapsedTime stays zero, so spent_m is unchanged.
    ''' </summary>
    Public Sub Stop_Runtimer(ByVal id As Integer)
        Dim key_runtimer, value_runtimer, old_spent As Integer
        Dim elapsedTime As New TimeSpan

        key_runtimer = Me.lookup_runtimer.IndexOfKey(id)

        If key_runtimer <> -1 Then
            value_runtimer = Me.lookup_runtimer.Values(key_runtimer)
            elapsedTime = Me.Run_timer(value_runtimer).Elapsed
            Me.Run_timer(value_runtimer).Reset()
            Me.lookup_runtimer.Remove(id)
        End If

        For lp As Integer = 0 To Me.ds_mtft.Tables("dt_task").Rows.Count - 1
            If Me.ds_mtft.Tables("dt_task").Rows(lp).Item("id") = id Then
                old_spent = Me.ds_mtft.Tables("dt_task").Rows(lp).Item("spent_m")
                Me.ds_mtft.Tables("dt_task").Rows(lp).Item("spent_m") = elapsedTime.TotalMinutes + old_spent
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same as Stop_Runtimer for the countdown timer. Both countdown lookups are cleared together
    ''' so Revarse never finds an id in one without the other.
    ''' </summary>
    Public Sub Stop_Settimer(ByVal id As Integer)
        Dim key_settimer, value_settimer, key_settimer_value, old_spent As Integer
        Dim elapsedTime As New TimeSpan

        key_settimer = Me.lookup_settimer.IndexOfKey(id)
        key_settimer_value = Me.lookup_settimer_value.IndexOfKey(id)

        If key_settimer <> -1 Then
            value_settimer = Me.lookup_settimer.Values(key_settimer)
            elapsedTime = Me.Set_timer(value_settimer).Elapsed
            Me.Set_timer(value_settimer).Reset()
            Me.lookup_settimer.Remove(id)
            Me.lookup_settimer_value.Remove(id)
        End If

        For lp As Integer = 0 To Me.ds_mtft.Tables("dt_task").Rows.Count - 1
            If Me.ds_mtft.Tables("dt_task").Rows(lp).Item("id") = id Then
                old_spent = Me.ds_mtft.Tables("dt_task").Rows(lp).Item("spent_m")
                Me.ds_mtft.Tables("dt_task").Rows(lp).Item("spent_m") = elapsedTime.TotalMinutes + old_spent
            End If
        Next
    End Sub

    Private Sub cm_change_l_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cm_change_l.SelectedIndexChanged
        If cm_change_l.SelectedIndex = 0 Then
            My.Settings.language = Norwegian_L
        End If

        If cm_change_l.SelectedIndex = 1 Then
            My.Settings.language = English_L
        End If
        language.Change_language()
    End Sub

    Private Sub cm_font_color_Click(sender As Object, e As EventArgs) Handles cm_font_color.Click
        If color_dialog.ShowDialog <> DialogResult.Cancel Then
            My.Settings.font_color = color_dialog.Color
            lv.ForeColor = color_dialog.Color
        End If
    End Sub

    Private Sub cm_form_color_Click(sender As Object, e As EventArgs) Handles cm_form_color.Click
        If color_dialog.ShowDialog <> DialogResult.Cancel Then
            My.Settings.form_color = color_dialog.Color
            lv.BackColor = color_dialog.Color
        End If
    End Sub

    ''' <summary>
    ''' Any index other than 0, including -1 when nothing is selected, stores English.
    ''' </summary>
    Private Sub cm_change_l_TextChanged(sender As Object, e As EventArgs) Handles cm_change_l.TextChanged
        If cm_change_l.SelectedIndex = 0 Then
            My.Settings.language = Norwegian_L
        Else
            My.Settings.language = English_L
        End If
    End Sub

    Private Sub cm_sound_notifi_Click(sender As Object, e As EventArgs) Handles cm_sound_notifi.Click
        My.Settings.s_notifi = cm_sound_notifi.Checked
    End Sub
    ''' <summary>
    ''' Uses the current culture's week rule and first day of week, so regional settings decide
    ''' where weeks start. Returns 0 if the calendar call throws.
    ''' </summary>
    Public Function Get_week_number(ByVal d As DateTime) As Int32
        Dim num As Integer
        Try
            Dim ci As CultureInfo = CultureInfo.CurrentCulture
            Dim cal As Calendar = ci.Calendar
            Dim cwr As CalendarWeekRule = ci.DateTimeFormat.CalendarWeekRule
            Dim fdw As DayOfWeek = ci.DateTimeFormat.FirstDayOfWeek

            num = cal.GetWeekOfYear(d, cwr, fdw)
        Catch e As Exception
        End Try

        Return num
    End Function

    Private Sub cm_archive_Click(sender As Object, e As EventArgs) Handles cm_archive.Click
        archive.Show()
    End Sub

End Class
