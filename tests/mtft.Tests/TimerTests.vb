''' <summary>The set timer dialog, the end of a countdown and its alarm.</summary>
Public Class TimerTests
    <Fact>
    Public Sub Set_timer_starts_a_countdown_of_the_hours_and_minutes()
        Using p As New Program()
            p.Add("write report")
            p.Pick(0)
            p.Click(Function() p.Main.cm_set_timer)
            p.Raise(Function() p.Forms.timer_f, "OnActivated", EventArgs.Empty)
            Assert.Equal("Task: write report", p.Ui(Function() p.Forms.timer_f.lb_task.Text))
            p.Ui(Sub()
                     p.Forms.timer_f.n_h.Value = 1
                     p.Forms.timer_f.n_m.Value = 30
                 End Sub)
            p.Click(Function() p.Forms.timer_f.bt_start)
            Assert.False(p.Ui(Function() p.Forms.timer_f.Visible))
            Assert.Equal(90, p.Ui(Function() p.Main.lookup_settimer_value(0)))
            Assert.Equal("90 R-0 P", p.Cell(0, 6))
            Assert.Equal(Color.LightGreen, p.Ui(Function() p.Main.lv.Items(0).BackColor))
        End Using
    End Sub

    <Fact>
    Public Sub Set_timer_needs_a_selected_row_and_refuses_a_running_task()
        Using p As New Program()
            p.Add("write report")
            p.Click(Function() p.Main.cm_set_timer)
            p.Pick(0)
            p.Click(Function() p.Main.cm_start_task)
            p.Countdown(10)
            Assert.Equal({"select item", "Task is running, do you want stop it?"}, p.Said)
            Assert.Equal(0, p.Ui(Function() p.Main.lookup_settimer.Count))
        End Using
    End Sub

    <Fact>
    Public Sub Countdown_end_adds_the_minutes_greys_the_row_and_shows_the_alarm()
        File.Delete(Program.Sound)
        Using p As New Program()
            p.Add("write report")
            p.Countdown(1)
            Program.Pass(p.Main.Set_timer(0), 1.2)
            Program.Wait(Function() p.Ui(Function() p.Forms.run_alarm.Visible))
            Assert.Equal("Task: write report", p.Ui(Function() p.Forms.run_alarm.id.Text))
            Assert.Equal({"1 min", "1 min", "1 min", ""}, {p.Cell(0, 2), p.Cell(0, 3), p.Cell(0, 4), p.Cell(0, 6)})
            Assert.Equal(Color.Gray, p.Ui(Function() p.Main.lv.Items(0).BackColor))
            p.Raise(Function() p.Forms.run_alarm, "OnActivated", EventArgs.Empty)
            Thread.Sleep(500)
            Assert.False(File.Exists(Program.Sound))
        End Using
    End Sub

    <Fact>
    Public Sub Countdown_alarm_speaks_Norwegian_and_plays_the_sound_when_it_is_on()
        File.Delete(Program.Sound)
        Using p As New Program()
            p.Ui(Sub() p.Main.cm_change_l.SelectedIndex = 0)
            p.Click(Function() p.Main.cm_sound_notifi)
            p.Add("write report")
            p.Countdown(1)
            Program.Pass(p.Main.Set_timer(0), 1.2)
            Program.Wait(Function() p.Ui(Function() p.Forms.run_alarm.Visible))
            Assert.Equal("Oppgave: write report", p.Ui(Function() p.Forms.run_alarm.id.Text))
            p.Raise(Function() p.Forms.run_alarm, "OnActivated", EventArgs.Empty)
            Program.Wait(Function() File.Exists(Program.Sound) AndAlso New FileInfo(Program.Sound).Length > 0)
            Assert.True(p.Ui(Function() p.Forms.run_alarm.Visible))
        End Using
    End Sub

    <Fact>
    Public Sub Alarm_renew_starts_the_countdown_again_and_close_closes_it()
        Using p As New Program()
            p.Add("write report")
            p.Countdown(1)
            Program.Pass(p.Main.Set_timer(0), 1.2)
            Program.Wait(Function() p.Ui(Function() p.Forms.run_alarm.Visible))
            p.Click(Function() p.Forms.run_alarm.bt_renew)
            Assert.False(p.Ui(Function() p.Forms.run_alarm.Visible))
            Assert.Equal("1 R-0 P", p.Cell(0, 6))
            Program.Pass(p.Main.Set_timer(1), 1.2)
            Program.Wait(Function() p.Ui(Function() p.Forms.run_alarm.Visible))
            Assert.Equal("2 min", p.Cell(0, 2))
            Dim alarm = p.Ui(Function() p.Forms.run_alarm)
            p.Click(Function() alarm.bt_close)
            Assert.True(alarm.IsDisposed)
        End Using
    End Sub
End Class
