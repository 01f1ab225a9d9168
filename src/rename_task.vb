''' <summary>
''' Renames one task in main's dt_task table. The shared id_rename picks the row, the text box gives
''' the new name, and on activation the label shows the row's current name. The rename runs from the
''' button or from Enter, but only the button and cancel hide the form.
''' </summary>
Public Class rename_task
    ''' <summary>
    ''' Holds -1 when no task is chosen, and both the rename and the current-name lookup are skipped
    ''' then.
    ''' </summary>
    Public Shared id_rename As Integer = -1

    Private Sub Rename_task()
        'rename task
        Try
            If String.IsNullOrEmpty(tb.Text) Then
                MsgBox("Please give a name")

            Else
                If id_rename <> -1 Then
                    For i = 0 To main.ds_mtft.Tables(0).Rows.Count - 1 Step 1
                        If main.ds_mtft.Tables("dt_task").Rows(i)("id") = id_rename Then

                            main.ds_mtft.Tables("dt_task").Rows(i)("name") = tb.Text
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
        ' Sits outside the Try, so the list is refreshed even after a blank name or a caught
        ' error.
        main.Update_listview()
    End Sub
    Private Sub bt_rename_Click(sender As Object, e As EventArgs) Handles bt_rename.Click

        Rename_task()
        Me.Hide()

    End Sub
    Private Sub bt_cancel_Click(sender As Object, e As EventArgs) Handles bt_cancel.Click
        Me.Hide()
        tb.Text = ""
        id_rename = -1
    End Sub

    Private Sub tb_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tb.KeyPress
        ' Pressing Enter in the box renames like the button does.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Rename_task()
        End If
    End Sub

    Private Sub rename_task_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If id_rename <> -1 Then
            For i = 0 To main.ds_mtft.Tables("dt_task").Rows.Count - 1 Step 1
                If main.ds_mtft.Tables("dt_task").Rows(i)("id") = id_rename Then
                    lb.Text = "Current name: " + main.ds_mtft.Tables("dt_task").Rows(i)("name")
                End If
            Next

        End If
    End Sub
End Class
