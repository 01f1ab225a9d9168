<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class archive
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(archive))
        Me.lv_archive = New System.Windows.Forms.ListView()
        Me.count = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lv_name = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.spent = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.id = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.create_date = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.remove_date = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cm = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cm_delete_all = New System.Windows.Forms.ToolStripMenuItem()
        Me.cm_restore = New System.Windows.Forms.ToolStripMenuItem()
        Me.cm_delete_this = New System.Windows.Forms.ToolStripMenuItem()
        Me.cm.SuspendLayout()
        Me.SuspendLayout()
        '
        'lv_archive
        '
        Me.lv_archive.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lv_archive.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.count, Me.lv_name, Me.spent, Me.id, Me.create_date, Me.remove_date})
        Me.lv_archive.ContextMenuStrip = Me.cm
        Me.lv_archive.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lv_archive.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lv_archive.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lv_archive.FullRowSelect = True
        Me.lv_archive.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv_archive.HideSelection = False
        Me.lv_archive.Location = New System.Drawing.Point(0, 0)
        Me.lv_archive.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lv_archive.MultiSelect = False
        Me.lv_archive.Name = "lv_archive"
        Me.lv_archive.Size = New System.Drawing.Size(1003, 554)
        Me.lv_archive.TabIndex = 9
        Me.lv_archive.UseCompatibleStateImageBehavior = False
        Me.lv_archive.View = System.Windows.Forms.View.Details
        '
        'count
        '
        Me.count.Text = "#"
        Me.count.Width = 45
        '
        'lv_name
        '
        Me.lv_name.Text = "name"
        Me.lv_name.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lv_name.Width = 266
        '
        'spent
        '
        Me.spent.Text = "time spent"
        Me.spent.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.spent.Width = 163
        '
        'id
        '
        Me.id.Text = "id"
        Me.id.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.id.Width = 68
        '
        'create_date
        '
        Me.create_date.Text = "create date"
        Me.create_date.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.create_date.Width = 210
        '
        'remove_date
        '
        Me.remove_date.Text = "remove date"
        Me.remove_date.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.remove_date.Width = 223
        '
        'cm
        '
        Me.cm.Font = New System.Drawing.Font("Segoe UI", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cm.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cm_delete_all, Me.cm_restore, Me.cm_delete_this})
        Me.cm.Name = "cm"
        Me.cm.Size = New System.Drawing.Size(246, 112)
        '
        'cm_delete_all
        '
        Me.cm_delete_all.Font = New System.Drawing.Font("Segoe UI", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cm_delete_all.Image = My.Resources.Resources.iconfinder_Cancel_1493282
        Me.cm_delete_all.Name = "cm_delete_all"
        Me.cm_delete_all.Size = New System.Drawing.Size(245, 36)
        Me.cm_delete_all.Text = "delete all data"
        '
        'cm_restore
        '
        Me.cm_restore.Image = My.Resources.Resources.iconfinder_restore_2460287
        Me.cm_restore.Name = "cm_restore"
        Me.cm_restore.Size = New System.Drawing.Size(245, 36)
        Me.cm_restore.Text = "restore"
        '
        'cm_delete_this
        '
        Me.cm_delete_this.Image = My.Resources.Resources.delete
        Me.cm_delete_this.Name = "cm_delete_this"
        Me.cm_delete_this.Size = New System.Drawing.Size(245, 36)
        Me.cm_delete_this.Text = "delete this"
        '
        'archive
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1003, 554)
        Me.Controls.Add(Me.lv_archive)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "archive"
        Me.Text = "archive"
        Me.cm.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lv_archive As ListView
    Friend WithEvents count As ColumnHeader
    Friend WithEvents lv_name As ColumnHeader
    Public WithEvents spent As ColumnHeader
    Friend WithEvents id As ColumnHeader
    Friend WithEvents create_date As ColumnHeader
    Friend WithEvents remove_date As ColumnHeader
    Friend WithEvents cm As ContextMenuStrip
    Friend WithEvents cm_delete_all As ToolStripMenuItem
    Friend WithEvents cm_restore As ToolStripMenuItem
    Friend WithEvents cm_delete_this As ToolStripMenuItem
End Class
