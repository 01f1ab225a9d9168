''' <summary>
''' Holds the two language codes stored in My.Settings.language. It also applies matching captions
''' to the menu items of main and to run_alarm. Change_language reads the setting on each call and
''' writes the texts directly onto the forms' controls. A value other than Norwegian_L or English_L
''' leaves every caption as it was.
''' </summary>
Module language
    'language
    Public Const Norwegian_L As Integer = 1
    ''' <summary>
    ''' The archive form compares the setting against this constant to choose its prompt texts.
    ''' </summary>
    Public Const English_L As Integer = 2

    'this routine we use to change a language
    Sub Change_language()
        'Norwegian
        If My.Settings.language = Norwegian_L Then


            ' Both branches set the same sixteen texts. A text missing from one branch would keep
            ' the other language's caption after a switch.
            main.cm_start_task.Text = "start oppgave"
            main.cm_stop_task.Text = "stop oppgave"
            main.cm_reset.Text = "tilbakestille oppgave"
            main.cm_rename.Text = "endrer navn oppgave"

            main.cm_delete.Text = "slette oppgave"
            main.cm_set_timer.Text = "sette tid"


            main.cm_new_task.Text = "opprete ny oppgave"
            main.cm_setting.Text = "innstillinger"
            main.cm_language.Text = "språk"
            main.cm_change_color.Text = "endrer farge"


            main.cm2_show_mtft.Text = "vis mtft"
            main.cm2_exit.Text = "avslutt mtft"

            ' The buttons and title of run_alarm change along with the captions of main.
            run_alarm.bt_close.Text = "lukk"
            run_alarm.bt_renew.Text = "fornye"

            main.cm_archive.Text = "arkiv"

            run_alarm.Text = "notifikasjon"

        End If
        'English
        If My.Settings.language = English_L Then

            ' This is a separate If rather than an Else, so only the exact value 2 selects
            ' English.
            main.cm_start_task.Text = "start task"
            main.cm_stop_task.Text = "stop task"
            main.cm_reset.Text = "reset task"
            main.cm_rename.Text = "rename task"

            main.cm_delete.Text = "delete task"
            main.cm_set_timer.Text = "set timer"

            main.cm_new_task.Text = "new task"
            main.cm_setting.Text = "settings"
            main.cm_language.Text = "language"

            main.cm_change_color.Text = "change color"

            main.cm2_show_mtft.Text = "show mtft"
            main.cm2_exit.Text = "exit mtft"

            run_alarm.bt_close.Text = "close"
            run_alarm.bt_renew.Text = "renew"

            main.cm_archive.Text = "archive"

            run_alarm.Text = "notification"

        End If


    End Sub
End Module
