''' <summary>
''' Builds an empty in-memory store and installs it as main.ds_mtft: a DataSet named mtft_data with
''' a task table and an archive table. Other code finds these tables and columns by name, so the
''' name strings here must match those lookups. Any failure is shown in a message box, and
''' main.ds_mtft is then not replaced.
''' </summary>
Module func_mtfat
    Sub Write_default_Dataset()
        Try
            Dim dataset_mtft As New System.Data.DataSet("mtft_data")
            Dim dt_task As New System.Data.DataTable("dt_task")
            Dim dt_arc As New System.Data.DataTable("dt_archive")

            '=== Create task table
            Dim dc As New Data.DataColumn
            'date create
            dc.ColumnName = "date_create"
            dc.DataType = Type.GetType("System.DateTime")
            dc.AllowDBNull = False
            ' DefaultValue is evaluated once, here, so any row that omits date_create gets the
            ' time this schema was built, not its own insert time; save_task sets it explicitly.
            dc.DefaultValue = Date.Now
            dt_task.Columns.Add(dc)
            'task name
            dc = New DataColumn
            dc.ColumnName = "name"
            dc.DataType = Type.GetType("System.String")
            dc.AllowDBNull = False
            dt_task.Columns.Add(dc)
            'spent
            dc = New DataColumn
            dc.ColumnName = "spent_m"
            dc.DataType = Type.GetType("System.Int32")
            dc.AllowDBNull = True
            dc.DefaultValue = 0
            dt_task.Columns.Add(dc)
            'id
            dc = New DataColumn
            dc.ColumnName = "id"
            dc.DataType = Type.GetType("System.Int32")
            dc.AllowDBNull = False
            ' With the default seed 0 and step 1, rows are numbered 0, 1, 2 as they are added, so
            ' callers never set id.
            dc.AutoIncrement = True
            dt_task.Columns.Add(dc)
            'time day
            dc = New DataColumn
            dc.ColumnName = "tm_day"
            dc.DataType = Type.GetType("System.Int32")
            dc.DefaultValue = 0
            dt_task.Columns.Add(dc)
            'time week
            dc = New DataColumn
            dc.ColumnName = "tm_week"
            dc.DataType = Type.GetType("System.Int32")
            dc.DefaultValue = 0
            dt_task.Columns.Add(dc)
            'last time week
            dc = New DataColumn
            dc.ColumnName = "l_week"
            dc.DataType = Type.GetType("System.DateTime")
            dc.DefaultValue = Date.Now
            dt_task.Columns.Add(dc)
            'last time day
            dc = New DataColumn
            dc.ColumnName = "l_day"
            dc.DataType = Type.GetType("System.DateTime")
            dc.DefaultValue = Date.Now
            dt_task.Columns.Add(dc)

            '=== Create archive table
            'id
            dc = New DataColumn
            dc.ColumnName = "id"
            dc.DataType = Type.GetType("System.Int32")
            dc.AutoIncrement = True
            dt_arc.Columns.Add(dc)
            'create task
            dc = New DataColumn
            ' Unlike in the task table, the archive date_create has no default and allows nulls,
            ' so it stays null unless the archiving code sets it.
            dc.ColumnName = "date_create"
            dc.DataType = Type.GetType("System.DateTime")
            dt_arc.Columns.Add(dc)
            'remove task
            dc = New DataColumn
            dc.ColumnName = "date_remove"
            dc.DataType = Type.GetType("System.DateTime")
            dc.DefaultValue = Date.Now
            dt_arc.Columns.Add(dc)
            'spent
            dc = New DataColumn
            dc.ColumnName = "spent_m"
            dc.DataType = Type.GetType("System.Int32")
            dc.DefaultValue = 0
            dt_arc.Columns.Add(dc)
            'task name
            dc = New DataColumn
            dc.ColumnName = "name"
            dc.DataType = Type.GetType("System.String")
            dt_arc.Columns.Add(dc)

            ' === write tables
            main.ds_mtft.AcceptChanges()
            dataset_mtft.Tables.Add(dt_task)
            dataset_mtft.Tables.Add(dt_arc)

            ' The tables are still empty, so the copy carries only the schema.
            main.ds_mtft = dataset_mtft.Copy

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Module
