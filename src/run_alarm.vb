''' <summary>
''' Alarm popup for one task, shown at the bottom-right of the primary screen. Its buttons either
''' dismiss it or restart the timer for the task stored in id_alarm.
''' </summary>
Public Class run_alarm
    Public id_alarm As Integer
    Private Sub run_alarm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim xc As Integer = Screen.PrimaryScreen.WorkingArea.Width - Me.Width
        Dim yc As Integer = Screen.PrimaryScreen.WorkingArea.Height - Me.Height
        Me.Location = New Point(xc, yc)
        Me.TopMost = True
    End Sub

    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        Me.Close()
        My.Computer.Audio.Stop()
    End Sub

    Private Sub bt_renew_Click(sender As Object, e As EventArgs) Handles bt_renew.Click
        ' The task id must be set before Start_timer runs, so the timer restarts for this alarm's
        ' task.
        timer_f.id_task = id_alarm
        timer_f.Start_timer()
        My.Computer.Audio.Stop()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Activated fires each time the form gains focus, so the sound can play again, not only on
    ''' first display.
    ''' </summary>
    Private Sub run_alarm_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        If My.Settings.s_notifi = True Then
            My.Computer.Audio.Play(My.Resources.Notification_Sound, AudioPlayMode.Background)
        End If

    End Sub
End Class
