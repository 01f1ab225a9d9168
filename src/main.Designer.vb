<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(main))
        Me.cm_task = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cm_start_task = New System.Windows.Forms.ToolStripMenuItem()
        Me.cm_stop_task = New System.Windows.Forms.ToolStripMenuItem()
        Me.cm_reset = New System.Windows.Forms.ToolStripMenuItem()
        Me.cm_rename = New System.Windows.Forms.ToolStripMenuItem()
        Me.cm_delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.cm_set_timer = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cm_new_task = New System.Windows.Forms.ToolStripMenuItem()
        Me.cm_setting = New System.Windows.Forms.ToolStripMenuItem()
        Me.cm_language = New System.Windows.Forms.ToolStripMenuItem()
        Me.cm_change_l = New System.Windows.Forms.ToolStripComboBox()
        Me.cm_change_color = New System.Windows.Forms.ToolStripMenuItem()
        Me.cm_form_color = New System.Windows.Forms.ToolStripMenuItem()
        Me.cm_font_color = New System.Windows.Forms.ToolStripMenuItem()
        Me.cm_sound_notifi = New System.Windows.Forms.ToolStripMenuItem()
        Me.cm_archive = New System.Windows.Forms.ToolStripMenuItem()
        Me.lv = New System.Windows.Forms.ListView()
        Me.count = New System.Windows.Forms.ColumnHeader()
        Me.lv_name = New System.Windows.Forms.ColumnHeader()
        Me.spent = New System.Windows.Forms.ColumnHeader()
        Me.lv_target_d = New System.Windows.Forms.ColumnHeader()
        Me.lv_target_w = New System.Windows.Forms.ColumnHeader()
        Me.id = New System.Windows.Forms.ColumnHeader()
        Me.lv_status = New System.Windows.Forms.ColumnHeader()
        Me.img = New System.Windows.Forms.ImageList(Me.components)
        Me.timer_status = New System.Windows.Forms.Timer(Me.components)
        Me.nicon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.cm2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cm2_show_mtft = New System.Windows.Forms.ToolStripMenuItem()
        Me.cm2_exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.timer_save = New System.Windows.Forms.Timer(Me.components)
        Me.timer_revarse = New System.Windows.Forms.Timer(Me.components)
        Me.color_dialog = New System.Windows.Forms.ColorDialog()
        Me.cm_task.SuspendLayout()
        Me.cm2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cm_task
        '
        Me.cm_task.Font = New System.Drawing.Font("Segoe UI", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cm_task.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cm_task.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cm_start_task, Me.cm_stop_task, Me.cm_reset, Me.cm_rename, Me.cm_delete, Me.cm_set_timer, Me.ToolStripSeparator1, Me.cm_new_task, Me.cm_setting, Me.cm_archive})
        Me.cm_task.Name = "cm_task"
        Me.cm_task.Size = New System.Drawing.Size(225, 334)
        '
        'cm_start_task
        '
        Me.cm_start_task.Image = My.Resources.Resources.start_task
        Me.cm_start_task.Name = "cm_start_task"
        Me.cm_start_task.Size = New System.Drawing.Size(224, 36)
        Me.cm_start_task.Text = "start task"
        '
        'cm_stop_task
        '
        Me.cm_stop_task.Image = My.Resources.Resources.stop_task
        Me.cm_stop_task.Name = "cm_stop_task"
        Me.cm_stop_task.Size = New System.Drawing.Size(224, 36)
        Me.cm_stop_task.Text = "stop task"
        '
        'cm_reset
        '
        Me.cm_reset.Image = My.Resources.Resources.reset_task
        Me.cm_reset.Name = "cm_reset"
        Me.cm_reset.Size = New System.Drawing.Size(224, 36)
        Me.cm_reset.Text = "reset task"
        '
        'cm_rename
        '
        Me.cm_rename.Image = My.Resources.Resources.iconfinder_Rename_ui_ux_mobile_web_4960746
        Me.cm_rename.Name = "cm_rename"
        Me.cm_rename.Size = New System.Drawing.Size(224, 36)
        Me.cm_rename.Text = "rename task"
        '
        'cm_delete
        '
        Me.cm_delete.Image = My.Resources.Resources.delete
        Me.cm_delete.Name = "cm_delete"
        Me.cm_delete.Size = New System.Drawing.Size(224, 36)
        Me.cm_delete.Text = "delete"
        '
        'cm_set_timer
        '
        Me.cm_set_timer.Image = My.Resources.Resources.timer
        Me.cm_set_timer.Name = "cm_set_timer"
        Me.cm_set_timer.Size = New System.Drawing.Size(224, 36)
        Me.cm_set_timer.Text = "set timer"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(221, 6)
        '
        'cm_new_task
        '
        Me.cm_new_task.Image = My.Resources.Resources.add
        Me.cm_new_task.Name = "cm_new_task"
        Me.cm_new_task.Size = New System.Drawing.Size(224, 36)
        Me.cm_new_task.Text = "new task"
        '
        'cm_setting
        '
        Me.cm_setting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cm_language, Me.cm_change_color, Me.cm_sound_notifi})
        Me.cm_setting.Image = My.Resources.Resources.setting_64_symbol
        Me.cm_setting.Name = "cm_setting"
        Me.cm_setting.Size = New System.Drawing.Size(224, 36)
        Me.cm_setting.Text = "setting"
        '
        'cm_language
        '
        Me.cm_language.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cm_change_l})
        Me.cm_language.Image = My.Resources.Resources.Untitled
        Me.cm_language.Name = "cm_language"
        Me.cm_language.Size = New System.Drawing.Size(298, 36)
        Me.cm_language.Text = "language"
        '
        'cm_change_l
        '
        Me.cm_change_l.BackColor = System.Drawing.Color.LightBlue
        Me.cm_change_l.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cm_change_l.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cm_change_l.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cm_change_l.Items.AddRange(New Object() {"Norsk", "English"})
        Me.cm_change_l.Name = "cm_change_l"
        Me.cm_change_l.Size = New System.Drawing.Size(105, 36)
        '
        'cm_change_color
        '
        Me.cm_change_color.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cm_form_color, Me.cm_font_color})
        Me.cm_change_color.Image = My.Resources.Resources.color
        Me.cm_change_color.Name = "cm_change_color"
        Me.cm_change_color.Size = New System.Drawing.Size(298, 36)
        Me.cm_change_color.Text = "change color"
        '
        'cm_form_color
        '
        Me.cm_form_color.Name = "cm_form_color"
        Me.cm_form_color.Size = New System.Drawing.Size(155, 36)
        Me.cm_form_color.Text = "form"
        '
        'cm_font_color
        '
        Me.cm_font_color.Name = "cm_font_color"
        Me.cm_font_color.Size = New System.Drawing.Size(155, 36)
        Me.cm_font_color.Text = "font"
        '
        'cm_sound_notifi
        '
        Me.cm_sound_notifi.CheckOnClick = True
        Me.cm_sound_notifi.Name = "cm_sound_notifi"
        Me.cm_sound_notifi.Size = New System.Drawing.Size(298, 36)
        Me.cm_sound_notifi.Text = "sound notification"
        '
        'cm_archive
        '
        Me.cm_archive.Image = My.Resources.Resources.archive3
        Me.cm_archive.Name = "cm_archive"
        Me.cm_archive.Size = New System.Drawing.Size(224, 36)
        Me.cm_archive.Text = "archive"
        '
        'lv
        '
        Me.lv.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.count, Me.lv_name, Me.spent, Me.lv_target_d, Me.lv_target_w, Me.id, Me.lv_status})
        Me.lv.ContextMenuStrip = Me.cm_task
        Me.lv.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lv.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lv.FullRowSelect = True
        Me.lv.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv.HideSelection = False
        Me.lv.Location = New System.Drawing.Point(0, 0)
        Me.lv.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lv.MultiSelect = False
        Me.lv.Name = "lv"
        Me.lv.Size = New System.Drawing.Size(989, 428)
        Me.lv.SmallImageList = Me.img
        Me.lv.TabIndex = 8
        Me.lv.UseCompatibleStateImageBehavior = False
        Me.lv.View = System.Windows.Forms.View.Details
        '
        'count
        '
        Me.count.Text = "#"
        Me.count.Width = 35
        '
        'lv_name
        '
        Me.lv_name.Text = "name"
        Me.lv_name.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lv_name.Width = 200
        '
        'spent
        '
        Me.spent.Text = "t spent"
        Me.spent.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.spent.Width = 136
        '
        'lv_target_d
        '
        Me.lv_target_d.Text = "t_day"
        Me.lv_target_d.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lv_target_d.Width = 100
        '
        'lv_target_w
        '
        Me.lv_target_w.Text = "t_week"
        Me.lv_target_w.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lv_target_w.Width = 100
        '
        'id
        '
        Me.id.Text = "id"
        Me.id.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.id.Width = 55
        '
        'lv_status
        '
        Me.lv_status.Text = "Status"
        Me.lv_status.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lv_status.Width = 110
        '
        'img
        '
        Me.img.ImageStream = CType(resources.GetObject("img.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.img.TransparentColor = System.Drawing.Color.Transparent
        Me.img.Images.SetKeyName(0, "iconfinder_14_939747.png")
        '
        'timer_status
        '
        Me.timer_status.Interval = 2000
        '
        'nicon
        '
        Me.nicon.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.nicon.BalloonTipText = "Demo version"
        Me.nicon.BalloonTipTitle = "Demo version"
        Me.nicon.ContextMenuStrip = Me.cm2
        Me.nicon.Icon = CType(resources.GetObject("nicon.Icon"), System.Drawing.Icon)
        Me.nicon.Visible = True
        '
        'cm2
        '
        Me.cm2.Font = New System.Drawing.Font("Segoe UI", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cm2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cm2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cm2_show_mtft, Me.cm2_exit})
        Me.cm2.Name = "cm2"
        Me.cm2.Size = New System.Drawing.Size(182, 68)
        '
        'cm2_show_mtft
        '
        Me.cm2_show_mtft.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cm2_show_mtft.Image = My.Resources.Resources.show
        Me.cm2_show_mtft.Name = "cm2_show_mtft"
        Me.cm2_show_mtft.Size = New System.Drawing.Size(181, 32)
        Me.cm2_show_mtft.Text = "Show mtft"
        '
        'cm2_exit
        '
        Me.cm2_exit.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cm2_exit.Image = My.Resources.Resources.iconfinder_Cancel_1493282
        Me.cm2_exit.Name = "cm2_exit"
        Me.cm2_exit.Size = New System.Drawing.Size(181, 32)
        Me.cm2_exit.Text = "Exit mtft"
        '
        'timer_save
        '
        Me.timer_save.Interval = 30000
        '
        'timer_revarse
        '
        Me.timer_revarse.Interval = 2000
        '
        'main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(989, 428)
        Me.Controls.Add(Me.lv)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "main"
        Me.Text = "MTFT (Manage time for task)"
        Me.cm_task.ResumeLayout(False)
        Me.cm2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cm_task As ContextMenuStrip
    Friend WithEvents cm_delete As ToolStripMenuItem
    Friend WithEvents cm_start_task As ToolStripMenuItem
    Friend WithEvents cm_stop_task As ToolStripMenuItem
    Friend WithEvents cm_set_timer As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents cm_new_task As ToolStripMenuItem
    Friend WithEvents lv As ListView
    Friend WithEvents count As ColumnHeader
    Friend WithEvents lv_name As ColumnHeader
    Public WithEvents spent As ColumnHeader
    Friend WithEvents id As ColumnHeader
    Friend WithEvents lv_target_d As ColumnHeader
    Friend WithEvents lv_target_w As ColumnHeader
    Friend WithEvents img As ImageList
    Friend WithEvents cm_reset As ToolStripMenuItem
    Friend WithEvents cm_rename As ToolStripMenuItem
    Friend WithEvents lv_status As ColumnHeader
    Friend WithEvents timer_status As Timer
    Friend WithEvents cm_setting As ToolStripMenuItem
    Friend WithEvents nicon As NotifyIcon
    Friend WithEvents cm2 As ContextMenuStrip
    Friend WithEvents cm2_show_mtft As ToolStripMenuItem
    Friend WithEvents cm2_exit As ToolStripMenuItem
    Friend WithEvents timer_save As Timer
    Friend WithEvents cm_language As ToolStripMenuItem
    Friend WithEvents cm_change_l As ToolStripComboBox
    Friend WithEvents timer_revarse As Timer
    Friend WithEvents cm_change_color As ToolStripMenuItem
    Friend WithEvents cm_form_color As ToolStripMenuItem
    Friend WithEvents cm_font_color As ToolStripMenuItem
    Friend WithEvents color_dialog As ColorDialog
    Friend WithEvents cm_sound_notifi As ToolStripMenuItem
    Friend WithEvents cm_archive As ToolStripMenuItem
End Class
