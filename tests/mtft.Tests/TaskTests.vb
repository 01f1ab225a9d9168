''' <summary>The jobs of the task list's menu: new, start, stop, reset, rename and delete.</summary>
Public Class TaskTests
    <Fact>
    Public Sub New_task_adds_a_named_task_on_Enter_or_the_add_button()
        Using p As New Program()
            p.Click(Function() p.Main.cm_new_task)
            Assert.True(p.Ui(Function() p.Forms.new_task.Visible))
            For Each name In {"write report", ""}
                p.Ui(Sub() p.Forms.new_task.tb_new.Text = name)
                p.Raise(Function() p.Forms.new_task.tb_new, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
            Next
            p.Ui(Sub() p.Forms.new_task.tb_new.Text = "read mail")
            p.Click(Function() p.Forms.new_task.bt_save)
            Assert.Equal({"write report", "read mail"}, {p.Cell(0, 1), p.Cell(1, 1)})
            Assert.Equal(2, p.Ui(Function() p.Tasks().Rows.Count))
            Assert.Equal("", p.Ui(Function() p.Forms.new_task.tb_new.Text))
        End Using
    End Sub

    <Fact>
    Public Sub New_task_Escape_hides_and_keeps_the_text_and_cancel_clears_it()
        Using p As New Program()
            p.Click(Function() p.Main.cm_new_task)
            p.Ui(Sub() p.Forms.new_task.tb_new.Text = "write")
            p.Raise(Function() p.Forms.new_task.tb_new, "OnKeyPress", New KeyPressEventArgs(ChrW(27)))
            Assert.False(p.Ui(Function() p.Forms.new_task.Visible))
            Assert.Equal("write", p.Ui(Function() p.Forms.new_task.tb_new.Text))
            p.Click(Function() p.Main.cm_new_task)
            p.Click(Function() p.Forms.new_task.bt_cancel)
            Assert.False(p.Ui(Function() p.Forms.new_task.Visible))
            Assert.Equal("", p.Ui(Function() p.Forms.new_task.tb_new.Text))
            Assert.Equal(0, p.Ui(Function() p.Tasks().Rows.Count))
        End Using
    End Sub

    <Fact>
    Public Sub Start_task_turns_the_row_green_and_shows_its_running_minutes()
        Using p As New Program()
            p.Add("write report")
            p.Pick(0)
            p.Click(Function() p.Main.cm_start_task)
            Assert.Equal(Color.LightGreen, p.Ui(Function() p.Main.lv.Items(0).BackColor))
            Program.Pass(p.Main.Run_timer(0), 3)
            Program.Wait(Function() p.Cell(0, 6) = "3")
        End Using
    End Sub

    <Fact>
    Public Sub Start_task_needs_a_selected_row_with_no_countdown_or_stopwatch()
        Using p As New Program()
            p.Add("write report", "read mail")
            p.Click(Function() p.Main.cm_start_task)
            p.Countdown(10)
            For Each row In {0, 1, 1}
                p.Pick(row)
                p.Click(Function() p.Main.cm_start_task)
            Next
            Assert.Equal({"select item", "timer is running", "timer is running"}, p.Said)
            Assert.Equal({1}, p.Ui(Function() p.Main.lookup_runtimer.Keys.ToArray()))
        End Using
    End Sub

    <Fact>
    Public Sub Start_task_and_set_timer_go_on_after_31_starts()
        Using p As New Program()
            p.Add("write report")
            For i = 1 To 32
                p.Pick(0)
                p.Click(Function() p.Main.cm_start_task)
                p.Pick(0)
                p.Click(Function() p.Main.cm_stop_task)
                p.Countdown(10)
                p.Pick(0)
                p.Click(Function() p.Main.cm_stop_task)
            Next
            Assert.Empty(p.Said)
            Assert.Equal({32, 32}, {p.Ui(Function() p.Main.cnt_rtimer), p.Ui(Function() p.Main.cnt_stimer)})
        End Using
    End Sub

    <Fact>
    Public Sub Stop_task_adds_the_minutes_to_spent_day_and_week()
        Using p As New Program()
            p.Add("write report")
            p.Pick(0)
            p.Click(Function() p.Main.cm_start_task)
            Program.Pass(p.Main.Run_timer(0), 5)
            p.Pick(0)
            p.Click(Function() p.Main.cm_stop_task)
            Assert.Equal({"5 min", "5 min", "5 min"}, {p.Cell(0, 2), p.Cell(0, 3), p.Cell(0, 4)})
            Assert.Equal(0, p.Ui(Function() p.Main.lookup_runtimer.Count))
        End Using
    End Sub

    <Fact>
    Public Sub Stop_task_and_countdown_end_on_a_new_day_and_week_start_those_totals_again()
        Using p As New Program()
            p.Add("write report")
            Dim Last_week = Sub() p.Ui(Sub()
                                           p.Tasks().Rows(0)("tm_day") = 7
                                           p.Tasks().Rows(0)("tm_week") = 9
                                           p.Tasks().Rows(0)("l_day") = Now.Date.AddDays(-1)
                                           p.Tasks().Rows(0)("l_week") = Now.Date.AddDays(-8)
                                       End Sub)
            Last_week()
            p.Pick(0)
            p.Click(Function() p.Main.cm_start_task)
            Program.Pass(p.Main.Run_timer(0), 5)
            p.Pick(0)
            p.Click(Function() p.Main.cm_stop_task)
            Assert.Equal({"5 min", "5 min"}, {p.Cell(0, 3), p.Cell(0, 4)})
            Last_week()
            p.Countdown(1)
            Program.Pass(p.Main.Set_timer(0), 1.2)
            Program.Wait(Function() p.Ui(Function() p.Forms.run_alarm.Visible))
            Assert.Equal({"6 min", "1 min", "1 min"}, {p.Cell(0, 2), p.Cell(0, 3), p.Cell(0, 4)})
        End Using
    End Sub

    <Fact>
    Public Sub Stop_task_adds_the_minutes_of_a_countdown()
        Using p As New Program()
            p.Add("write report")
            p.Countdown(10)
            Program.Pass(p.Main.Set_timer(0), 4)
            p.Pick(0)
            p.Click(Function() p.Main.cm_stop_task)
            Assert.Equal({"4 min", "4 min", "4 min"}, {p.Cell(0, 2), p.Cell(0, 3), p.Cell(0, 4)})
            Assert.Equal(0, p.Ui(Function() p.Main.lookup_settimer.Count + p.Main.lookup_settimer_value.Count))
        End Using
    End Sub

    <Fact>
    Public Sub Stop_task_needs_a_selected_running_task()
        Using p As New Program()
            p.Add("write report")
            p.Click(Function() p.Main.cm_stop_task)
            p.Pick(0)
            p.Click(Function() p.Main.cm_stop_task)
            Assert.Equal({"Please select item", "This task is not running"}, p.Said)
            Assert.Equal("0 min", p.Cell(0, 2))
        End Using
    End Sub

    <Fact>
    Public Sub Reset_task_zeroes_spent_day_and_week_after_OK()
        Using p As New Program()
            p.Add("write report")
            p.Ui(Sub()
                     p.Tasks().Rows(0)("spent_m") = 30
                     p.Tasks().Rows(0)("tm_day") = 10
                     p.Tasks().Rows(0)("tm_week") = 20
                     p.Main.Update_listview()
                 End Sub)
            p.Pick(0)
            p.Reply = DialogResult.Cancel
            p.Click(Function() p.Main.cm_reset)
            Assert.Equal("30 min", p.Cell(0, 2))
            p.Pick(0)
            p.Reply = DialogResult.OK
            p.Click(Function() p.Main.cm_reset)
            Assert.Equal({"Do you want to reset the task ?", "Do you want to reset the task ?"}, p.Said)
            Assert.Equal({"0 min", "", ""}, {p.Cell(0, 2), p.Cell(0, 3), p.Cell(0, 4)})
        End Using
    End Sub

    <Fact>
    Public Sub Reset_task_with_no_row_selected_says_select_item()
        Using p As New Program()
            p.Add("write report")
            p.Click(Function() p.Main.cm_reset)
            Assert.Equal({"Do you want to reset the task ?", "select item"}, p.Said)
        End Using
    End Sub

    <Fact>
    Public Sub Rename_task_shows_the_current_name_and_saves_the_new_one()
        Using p As New Program()
            p.Add("write report")
            p.Pick(0)
            p.Click(Function() p.Main.cm_rename)
            Assert.Equal({"Do you want rename ?"}, p.Said)
            p.Raise(Function() p.Forms.rename_task, "OnActivated", EventArgs.Empty)
            Assert.Equal("Current name: write report", p.Ui(Function() p.Forms.rename_task.lb.Text))
            p.Ui(Sub() p.Forms.rename_task.tb.Text = "write letter")
            p.Click(Function() p.Forms.rename_task.bt_rename)
            Assert.Equal("write letter", p.Cell(0, 1))
            Assert.False(p.Ui(Function() p.Forms.rename_task.Visible))
        End Using
    End Sub

    <Fact>
    Public Sub Rename_task_needs_a_selected_row_and_a_name()
        Using p As New Program()
            p.Add("write report")
            p.Click(Function() p.Main.cm_rename)
            p.Pick(0)
            p.Click(Function() p.Main.cm_rename)
            p.Ui(Sub() p.Forms.rename_task.tb.Text = "")
            p.Click(Function() p.Forms.rename_task.bt_rename)
            Assert.Equal({"Do you want rename ?", "Select item", "Do you want rename ?", "Please give a name"}, p.Said)
            Assert.Equal("write report", p.Cell(0, 1))
        End Using
    End Sub

    <Fact>
    Public Sub Delete_task_moves_it_to_the_archive_after_OK()
        Using p As New Program()
            p.Add("write report", "read mail")
            Dim created = p.Ui(Function() p.Tasks().Rows(1)("date_create"))
            p.Ui(Sub() p.Tasks().Rows(1)("spent_m") = 12)
            p.Pick(1)
            p.Click(Function() p.Main.cm_delete)
            Assert.Equal({"Do you want delete ?"}, p.Said)
            Assert.Equal(1, p.Ui(Function() p.Main.lv.Items.Count))
            Assert.Equal("write report", p.Cell(0, 1))
            Dim archived = p.Ui(Function() p.Main.ds_mtft.Tables("dt_archive").Rows(0).ItemArray)
            Assert.Equal({"read mail", created, 12}, {archived(4), archived(1), archived(3)})
        End Using
    End Sub

    <Fact>
    Public Sub Delete_task_needs_a_selected_row_and_OK()
        Using p As New Program()
            p.Add("write report")
            p.Click(Function() p.Main.cm_delete)
            p.Pick(0)
            p.Reply = DialogResult.Cancel
            p.Click(Function() p.Main.cm_delete)
            Assert.Equal({"Please select item", "Do you want delete ?"}, p.Said)
            Assert.Equal(1, p.Ui(Function() p.Main.lv.Items.Count))
            Assert.Equal(0, p.Ui(Function() p.Main.ds_mtft.Tables("dt_archive").Rows.Count))
        End Using
    End Sub
End Class
