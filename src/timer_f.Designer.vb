<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class timer_f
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(timer_f))
        Me.n_h = New System.Windows.Forms.NumericUpDown()
        Me.n_m = New System.Windows.Forms.NumericUpDown()
        Me.bt_start = New System.Windows.Forms.Button()
        Me.bt_cancel = New System.Windows.Forms.Button()
        Me.lb = New System.Windows.Forms.Label()
        Me.timer_check = New System.Windows.Forms.Timer(Me.components)
        Me.lb_task = New System.Windows.Forms.Label()
        Me.l_h = New System.Windows.Forms.Label()
        Me.l_m = New System.Windows.Forms.Label()
        CType(Me.n_h, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.n_m, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'n_h
        '
        Me.n_h.Cursor = System.Windows.Forms.Cursors.Hand
        Me.n_h.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n_h.Location = New System.Drawing.Point(35, 107)
        Me.n_h.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.n_h.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.n_h.Name = "n_h"
        Me.n_h.Size = New System.Drawing.Size(67, 38)
        Me.n_h.TabIndex = 2
        '
        'n_m
        '
        Me.n_m.Cursor = System.Windows.Forms.Cursors.Hand
        Me.n_m.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n_m.Location = New System.Drawing.Point(163, 107)
        Me.n_m.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.n_m.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.n_m.Name = "n_m"
        Me.n_m.Size = New System.Drawing.Size(67, 38)
        Me.n_m.TabIndex = 1
        Me.n_m.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'bt_start
        '
        Me.bt_start.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_start.Image = Global.mtft.My.Resources.Resources.start_task
        Me.bt_start.Location = New System.Drawing.Point(45, 178)
        Me.bt_start.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.bt_start.Name = "bt_start"
        Me.bt_start.Size = New System.Drawing.Size(51, 50)
        Me.bt_start.TabIndex = 4
        Me.bt_start.UseVisualStyleBackColor = True
        '
        'bt_cancel
        '
        Me.bt_cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_cancel.Image = Global.mtft.My.Resources.Resources.cancel
        Me.bt_cancel.Location = New System.Drawing.Point(171, 178)
        Me.bt_cancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.bt_cancel.Name = "bt_cancel"
        Me.bt_cancel.Size = New System.Drawing.Size(51, 50)
        Me.bt_cancel.TabIndex = 5
        Me.bt_cancel.UseVisualStyleBackColor = True
        '
        'lb
        '
        Me.lb.AutoSize = True
        Me.lb.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb.ForeColor = System.Drawing.Color.Maroon
        Me.lb.Location = New System.Drawing.Point(41, 30)
        Me.lb.Name = "lb"
        Me.lb.Size = New System.Drawing.Size(0, 29)
        Me.lb.TabIndex = 6
        '
        'timer_check
        '
        Me.timer_check.Enabled = True
        Me.timer_check.Interval = 50000
        '
        'lb_task
        '
        Me.lb_task.AutoSize = True
        Me.lb_task.Font = New System.Drawing.Font("Microsoft Tai Le", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_task.Location = New System.Drawing.Point(29, 18)
        Me.lb_task.Name = "lb_task"
        Me.lb_task.Size = New System.Drawing.Size(108, 30)
        Me.lb_task.TabIndex = 7
        Me.lb_task.Text = "Title task"
        '
        'l_h
        '
        Me.l_h.AutoSize = True
        Me.l_h.Font = New System.Drawing.Font("Microsoft Tai Le", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_h.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.l_h.Location = New System.Drawing.Point(29, 70)
        Me.l_h.Name = "l_h"
        Me.l_h.Size = New System.Drawing.Size(57, 23)
        Me.l_h.TabIndex = 8
        Me.l_h.Text = "Hour"
        '
        'l_m
        '
        Me.l_m.AutoSize = True
        Me.l_m.Font = New System.Drawing.Font("Microsoft Tai Le", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_m.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.l_m.Location = New System.Drawing.Point(157, 70)
        Me.l_m.Name = "l_m"
        Me.l_m.Size = New System.Drawing.Size(64, 23)
        Me.l_m.TabIndex = 3
        Me.l_m.Text = "Minut"
        '
        'timer_f
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Info
        Me.ClientSize = New System.Drawing.Size(269, 267)
        Me.Controls.Add(Me.l_m)
        Me.Controls.Add(Me.l_h)
        Me.Controls.Add(Me.lb_task)
        Me.Controls.Add(Me.lb)
        Me.Controls.Add(Me.bt_cancel)
        Me.Controls.Add(Me.bt_start)
        Me.Controls.Add(Me.n_m)
        Me.Controls.Add(Me.n_h)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "timer_f"
        Me.Text = "Set timer"
        CType(Me.n_h, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.n_m, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents n_h As NumericUpDown
    Friend WithEvents n_m As NumericUpDown
    Friend WithEvents bt_start As Button
    Friend WithEvents bt_cancel As Button
    Friend WithEvents lb As Label
    Friend WithEvents timer_check As Timer
    Friend WithEvents lb_task As Label
    Friend WithEvents l_h As Label
    Friend WithEvents l_m As Label
End Class
