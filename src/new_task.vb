''' <summary>
''' Dialog that turns typed text into a new row in main's task table, on Enter or the save button,
''' then asks main to refresh its list. The form is only hidden, never closed, so the same instance
''' is reused.
''' </summary>
Public Class new_task
    Private Sub tb_new_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tb_new.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            save_task()
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            ' Escape hides the form without clearing the text, unlike the cancel button.
            Me.Hide()
        End If
    End Sub

    Private Sub bt_cancel_Click(sender As Object, e As EventArgs) Handles bt_cancel.Click
        tb_new.Text = ""
        Me.Hide()
    End Sub

    Private Sub save_task()
        Try
            ' Whitespace-only text passes this check and becomes a task.
            If String.IsNullOrEmpty(tb_new.Text) = False Then
                Dim dataAR As DataRow = main.ds_mtft.Tables("dt_task").NewRow()
                dataAR("date_create") = Date.Now
                dataAR("name") = tb_new.Text
                main.ds_mtft.Tables("dt_task").Rows.Add(dataAR)
                tb_new.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Runs outside the Try, so the list refreshes even when nothing was saved or adding the
        ' row failed.
        main.Update_listview()
    End Sub


    Private Sub new_task_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub bt_save_Click(sender As Object, e As EventArgs) Handles bt_save.Click
        save_task()
    End Sub
End Class
