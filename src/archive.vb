''' <summary>
''' Shows the rows of the dt_archive table in main.ds_mtft in a detail list view, and lets the user
''' delete one row, delete all rows, or move one row back into dt_task. Every handler edits the
''' shared table first and then calls Archive_list, which clears the view and rebuilds it from the
''' table. The view is therefore only a snapshot of the table. A row in the view is matched to its
''' table row through the id shown in column 3.
''' </summary>
Public Class archive


    ''' <summary>
    ''' Rebuilds lv_archive from scratch with six columns per row: position, name, minutes, id,
    ''' creation date and removal date. An empty table leaves an empty view.
    ''' </summary>
    Sub Archive_list()
        lv_archive.Items.Clear()
        Dim date_remove, date_create As DateTime

        For i = 0 To (main.ds_mtft.Tables("dt_archive").Rows.Count) - 1 Step 1
            Dim item(5) As String

            ' The first column is a 1-based position, not the id, so row index 0 shows as "1".
            item(0) = (i + 1).ToString
            item(1) = main.ds_mtft.Tables("dt_archive").Rows(i).Item("name")
            ' A spent_m value of 25 shows as "25 min".
            item(2) = (main.ds_mtft.Tables("dt_archive").Rows(i).Item("spent_m")).ToString & " " & "min"
            ' The delete and restore handlers read this id back from SubItems(3) to find the
            ' matching table row.
            item(3) = main.ds_mtft.Tables("dt_archive").Rows(i).Item("id")
            date_create = main.ds_mtft.Tables("dt_archive").Rows(i).Item("date_create")
            date_remove = main.ds_mtft.Tables("dt_archive").Rows(i).Item("date_remove")
            ' The DateTime values become text by implicit conversion.
            item(4) = date_create
            item(5) = date_remove
            Dim lv_item As New ListViewItem(item)
            lv_archive.Items.Add(lv_item)

        Next

    End Sub
    Private Sub archive_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lv_archive.View = View.Details
        Archive_list()
    End Sub

    ''' <summary>
    ''' Rebuilding on every activation picks up changes made to the table while another form had
    ''' focus.
    ''' </summary>
    Private Sub archive_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated


        Archive_list()
    End Sub

    Private Sub DeleteAllData_Click(sender As Object, e As EventArgs) Handles cm_delete_all.Click
        Dim norwegian_delete_all As String = " Vil du slette alle?"
        Dim English_delete_all As String = "Do you want delete all records ?"
        Dim msg As String

        ' Any language setting other than English_L gives the Norwegian prompt.
        If My.Settings.language = language.English_L Then
            msg = English_delete_all
        Else
            msg = norwegian_delete_all
        End If

        Dim Result As MsgBoxResult = MsgBox(msg, MsgBoxStyle.OkCancel)
        If Result = MsgBoxResult.Ok Then
            ' The table is cleared only on Ok, but the list is rebuilt either way.
            main.ds_mtft.Tables("dt_archive").Rows.Clear()

        End If
        Archive_list()

    End Sub

    Private Sub cm_delete_this_Click(sender As Object, e As EventArgs) Handles cm_delete_this.Click
        Dim norwegian_delete_first As String = " Vil du slette dette item ?"
        Dim English_delete_first As String = "Do you want delete this item ?"
        Dim msg As String
        Dim item_select As Integer = -1

        If lv_archive.SelectedItems.Count > 0 Then
            ' The id comes from the focused item, and it is read only when at least one item is
            ' selected.
            item_select = Convert.ToInt32(lv_archive.Items(lv_archive.FocusedItem.Index).SubItems(3).Text)
        Else
            item_select = -1
        End If

        If My.Settings.language = language.English_L Then
            msg = English_delete_first
        Else
            msg = norwegian_delete_first
        End If


        If item_select <> -1 Then
            Dim Result As MsgBoxResult = MsgBox(msg, MsgBoxStyle.OkCancel)
            If Result = MsgBoxResult.Ok Then
                Dim row_index As Integer = -1
                ' The loop does not stop at a match, so if ids repeat, the last matching row is
                ' the one chosen.
                For i As Integer = 0 To main.ds_mtft.Tables("dt_archive").Rows.Count - 1 Step 1
                    If item_select = main.ds_mtft.Tables("dt_archive").Rows(i).Item("id") Then
                        row_index = i
                    End If
                Next
                If row_index <> -1 Then
                    ' An id with no matching row removes nothing.
                    main.ds_mtft.Tables("dt_archive").Rows.RemoveAt(row_index)
                End If

            End If
            Archive_list()
        Else
            MsgBox("select item", MsgBoxStyle.Information)
        End If

    End Sub

    Private Sub cm_restore_Click(sender As Object, e As EventArgs) Handles cm_restore.Click
        Dim norwegian_restore_this As String = " Vil du restore dette item ?"
        Dim English_restore_this As String = "Do you want restore this item ?"
        Dim msg As String
        Dim item_select As Integer = -1

        If My.Settings.language = language.English_L Then
            msg = English_restore_this
        Else
            msg = norwegian_restore_this
        End If

        If lv_archive.SelectedItems.Count > 0 Then
            item_select = Convert.ToInt32(lv_archive.Items(lv_archive.FocusedItem.Index).SubItems(3).Text)
        Else
            item_select = -1
        End If

        If item_select <> -1 Then
            Dim Result As MsgBoxResult = MsgBox(msg, MsgBoxStyle.OkCancel)

            If Result = MsgBoxResult.Ok Then

                Dim row_index As Integer = -1

                For i = 0 To main.ds_mtft.Tables("dt_archive").Rows.Count - 1 Step 1
                    If item_select = main.ds_mtft.Tables("dt_archive").Rows(i).Item("id") Then
                        row_index = i
                    End If
                Next

                If row_index <> -1 Then

                    ' Only date_create, name and spent_m are copied into the new dt_task row. The
                    ' id and date_remove go away with the archived row, which is removed next.
                    Dim dr As DataRow = main.ds_mtft.Tables("dt_task").NewRow
                    dr.Item("date_create") = main.ds_mtft.Tables("dt_archive").Rows(row_index).Item("date_create")
                    dr.Item("name") = main.ds_mtft.Tables("dt_archive").Rows(row_index).Item("name")
                    dr.Item("spent_m") = main.ds_mtft.Tables("dt_archive").Rows(row_index).Item("spent_m")
                    main.ds_mtft.Tables("dt_task").Rows.Add(dr)

                    main.ds_mtft.Tables("dt_archive").Rows.RemoveAt(row_index)


                End If

            End If
        Else
            MsgBox("select item", MsgBoxStyle.Information)

        End If
        ' Both lists are refreshed even when nothing was selected or the prompt was cancelled.
        Archive_list()
        main.Update_listview()

    End Sub
End Class
