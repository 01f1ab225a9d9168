Public Class StartTests
    <Fact>
    Public Sub Start_creates_the_data_file_and_lists_the_tasks_it_holds()
        Dim first As New Program()
        Using first
            Assert.True(File.Exists(first.DataFile))
            Dim ds As New DataSet()
            ds.ReadXml(first.DataFile, XmlReadMode.ReadSchema)
            Assert.NotNull(ds.Tables("dt_task"))
            Assert.NotNull(ds.Tables("dt_archive"))
            Assert.Equal(0, first.Ui(Function() first.Main.lv.Items.Count))
            Assert.Equal({"#", "name", "t spent", "t_day", "t_week", "id", "Status"},
                         first.Ui(Function() first.Main.lv.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text).ToArray()))
            first.Ui(Sub()
                         Dim r = first.Tasks().NewRow()
                         r("name") = "write report"
                         r("spent_m") = 42
                         first.Tasks().Rows.Add(r)
                     End Sub)
        End Using

        Using again As New Program(File.ReadAllText(first.DataFile))
            Assert.Equal(1, again.Ui(Function() again.Main.lv.Items.Count))
            Assert.Equal("write report", again.Cell(0, 1))
            Assert.Equal("42 min", again.Cell(0, 2))
        End Using
    End Sub
End Class
