''' <summary>The settings menu: language, colours and the sound notification.</summary>
Public Class SettingsTests
    Private Shared Function Texts(p As Program) As String()
        Return p.Ui(Function() {p.Main.cm_start_task.Text, p.Main.cm2_show_mtft.Text, p.Main.cm2_exit.Text,
                                p.Forms.run_alarm.bt_close.Text, p.Forms.run_alarm.bt_renew.Text})
    End Function

    <Fact>
    Public Sub Norsk_or_English_changes_the_texts_and_is_kept_in_the_settings()
        Using p As New Program()
            p.Add("write report")
            p.Reply = DialogResult.Cancel
            p.Ui(Sub() p.Main.cm_change_l.SelectedIndex = 0)
            Assert.Equal(1, Global.mtft.My.Settings.language)
            Assert.Equal({"start oppgave", "vis mtft", "avslutt mtft", "lukk", "fornye"}, Texts(p))
            p.Pick(0)
            p.Click(Function() p.Main.cm_delete)
            p.Ui(Sub() p.Main.cm_change_l.SelectedIndex = 1)
            Assert.Equal(2, Global.mtft.My.Settings.language)
            Assert.Equal({"start task", "show mtft", "exit mtft", "close", "renew"}, Texts(p))
            p.Pick(0)
            p.Click(Function() p.Main.cm_delete)
            Assert.Equal({" Vil du slette ?", "Do you want delete ?"}, p.Said)
        End Using
    End Sub

    <Fact>
    Public Sub Colours_chosen_in_the_dialog_set_the_list_and_the_settings()
        Using p As New Program()
            p.Ui(Sub() p.Main.color_dialog.Color = Color.Navy)
            p.Click(Function() p.Main.cm_form_color)
            p.Ui(Sub() p.Main.color_dialog.Color = Color.Yellow)
            p.Click(Function() p.Main.cm_font_color)
            p.Reply = DialogResult.Cancel
            p.Ui(Sub() p.Main.color_dialog.Color = Color.Red)
            p.Click(Function() p.Main.cm_form_color)
            Assert.Equal({Color.Navy.ToArgb(), Color.Yellow.ToArgb()}, p.Ui(Function() {p.Main.lv.BackColor.ToArgb(), p.Main.lv.ForeColor.ToArgb()}))
            Assert.Equal({Color.Navy.ToArgb(), Color.Yellow.ToArgb()}, {Global.mtft.My.Settings.form_color.ToArgb(), Global.mtft.My.Settings.font_color.ToArgb()})
        End Using
    End Sub

    <Fact>
    Public Sub Sound_notification_is_kept_in_the_settings()
        Using p As New Program()
            p.Click(Function() p.Main.cm_sound_notifi)
            Assert.True(Global.mtft.My.Settings.s_notifi)
            p.Click(Function() p.Main.cm_sound_notifi)
            Assert.False(Global.mtft.My.Settings.s_notifi)
        End Using
    End Sub
End Class
