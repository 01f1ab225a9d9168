''' <summary>The archive window: its list, delete this, delete all and restore.</summary>
Public Class ArchiveTests
    ''' <summary>Starts the program with these tasks in the archive and opens it.</summary>
    Private Shared Function Archived(ParamArray names() As String) As Program
        Dim p As New Program()
        p.Ui(Sub()
                 Dim archive = p.Main.ds_mtft.Tables("dt_archive")
                 For Each name In names
                     Dim row = archive.NewRow()
                     row("name") = name
                     row("date_create") = New Date(2026, 1, 2)
                     row("spent_m") = 5
                     archive.Rows.Add(row)
                 Next
             End Sub)
        p.Click(Function() p.Main.cm_archive)
        Return p
    End Function

    Private Shared Function Listed(p As Program) As String()
        Return p.Ui(Function() p.Forms.archive.lv_archive.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray())
    End Function

    <Fact>
    Public Sub Archive_lists_the_deleted_tasks_and_restores_one_after_OK()
        Using p = Archived("write report", "read mail")
            Assert.Equal({"1", "write report", "5 min", "0"},
                         p.Ui(Function() p.Forms.archive.lv_archive.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Take(4).Select(Function(s) s.Text).ToArray()))
            p.Pick(1, Function() p.Forms.archive.lv_archive)
            p.Reactivate = p.Ui(Function() p.Forms.archive)
            p.Click(Function() p.Forms.archive.cm_restore)
            Assert.Equal({"Do you want restore this item ?"}, p.Said)
            Assert.Equal({"write report"}, Listed(p))
            Assert.Equal({"read mail", "5 min"}, {p.Cell(0, 1), p.Cell(0, 2)})
            Assert.Equal(New Date(2026, 1, 2), p.Ui(Function() CDate(p.Tasks().Rows(0)("date_create"))))
        End Using
    End Sub

    <Fact>
    Public Sub Archive_deletes_one_or_all_rows_only_after_OK()
        Using p = Archived("write report", "read mail", "call home")
            p.Pick(0, Function() p.Forms.archive.lv_archive)
            p.Reply = DialogResult.Cancel
            p.Click(Function() p.Forms.archive.cm_delete_this)
            Assert.Equal(3, Listed(p).Length)
            p.Pick(0, Function() p.Forms.archive.lv_archive)
            p.Reply = DialogResult.OK
            p.Reactivate = p.Ui(Function() p.Forms.archive)
            p.Click(Function() p.Forms.archive.cm_delete_this)
            Assert.Equal({"read mail", "call home"}, Listed(p))
            p.Click(Function() p.Forms.archive.cm_delete_all)
            Assert.Empty(Listed(p))
            Assert.Equal({"Do you want delete this item ?", "Do you want delete this item ?", "Do you want delete all records ?"}, p.Said)
        End Using
    End Sub

    <Fact>
    Public Sub Archive_needs_a_selected_row_to_delete_or_restore()
        Using p = Archived("write report")
            p.Click(Function() p.Forms.archive.cm_delete_this)
            p.Click(Function() p.Forms.archive.cm_restore)
            Assert.Equal({"select item", "select item"}, p.Said)
            Assert.Equal({"write report"}, Listed(p))
            Assert.Equal(0, p.Ui(Function() p.Main.lv.Items.Count))
        End Using
    End Sub
End Class
