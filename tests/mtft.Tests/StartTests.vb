Public Class StartTests
    <Fact>
    Public Sub Start_creates_the_data_file_and_lists_the_tasks_it_holds()
        Dim data As String
        Using first As New Program()
            Dim ds As New DataSet()
            ds.ReadXml(first.DataFile, XmlReadMode.ReadSchema)
            Assert.NotNull(ds.Tables("dt_task"))
            Assert.NotNull(ds.Tables("dt_archive"))
            Assert.Equal(0, first.Ui(Function() first.Main.lv.Items.Count))
            Assert.Equal({"#", "name", "t spent", "t_day", "t_week", "id", "Status"},
                         first.Ui(Function() first.Main.lv.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text).ToArray()))
            first.Add("write report")
            first.Dispose()
            data = File.ReadAllText(first.DataFile)
        End Using

        Using again As New Program(data)
            Assert.Equal(1, again.Ui(Function() again.Main.lv.Items.Count))
            Assert.Equal({"1", "write report", "0 min", "", "", "0", ""},
                         again.Ui(Function() again.Main.lv.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray()))
        End Using
    End Sub

    <Fact>
    Public Sub Start_clears_day_and_week_totals_kept_from_another_day_or_week()
        Dim data = Program.Saved(Sub(tasks)
                                     For Each back In {0, 8}
                                         Dim row = tasks.NewRow()
                                         row("name") = "task " & back
                                         row("tm_day") = 10
                                         row("tm_week") = 20
                                         row("l_day") = Date.Now.AddDays(-back)
                                         row("l_week") = Date.Now.AddDays(-back)
                                         tasks.Rows.Add(row)
                                     Next
                                 End Sub)
        Using p As New Program(data)
            Assert.Equal({"10 min", "20 min"}, {p.Cell(0, 3), p.Cell(0, 4)})
            Assert.Equal({"", ""}, {p.Cell(1, 3), p.Cell(1, 4)})
            Dim stale = p.Ui(Function() p.Tasks().Rows(1))
            Assert.Equal(Date.Now.Date, CDate(stale("l_day")))
            Assert.Equal(Date.Now.Date, CDate(stale("l_week")))
        End Using
    End Sub

    <Fact>
    Public Sub The_save_timer_writes_the_data_file()
        Using p As New Program()
            p.Add("write report")
            p.Ui(Sub() p.Main.timer_save.Interval = 100)
            Program.Wait(Function() File.ReadAllText(p.DataFile).Contains("write report"))
        End Using
    End Sub
End Class
