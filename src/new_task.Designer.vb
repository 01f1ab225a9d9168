<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class new_task
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(new_task))
        Me.tb_new = New System.Windows.Forms.TextBox()
        Me.lb = New System.Windows.Forms.Label()
        Me.bt_cancel = New System.Windows.Forms.Button()
        Me.bt_save = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'tb_new
        '
        Me.tb_new.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_new.Location = New System.Drawing.Point(24, 65)
        Me.tb_new.Name = "tb_new"
        Me.tb_new.Size = New System.Drawing.Size(313, 30)
        Me.tb_new.TabIndex = 0
        '
        'lb
        '
        Me.lb.AutoSize = True
        Me.lb.Font = New System.Drawing.Font("Microsoft Tai Le", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lb.Location = New System.Drawing.Point(122, 25)
        Me.lb.Name = "lb"
        Me.lb.Size = New System.Drawing.Size(100, 26)
        Me.lb.TabIndex = 1
        Me.lb.Text = "Title task"
        '
        'bt_cancel
        '
        Me.bt_cancel.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.bt_cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_cancel.Image = Global.mtft.My.Resources.Resources.cancel
        Me.bt_cancel.Location = New System.Drawing.Point(252, 116)
        Me.bt_cancel.Name = "bt_cancel"
        Me.bt_cancel.Size = New System.Drawing.Size(60, 56)
        Me.bt_cancel.TabIndex = 3
        Me.bt_cancel.UseVisualStyleBackColor = False
        '
        'bt_save
        '
        Me.bt_save.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.bt_save.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_save.Image = Global.mtft.My.Resources.Resources.add
        Me.bt_save.Location = New System.Drawing.Point(39, 116)
        Me.bt_save.Name = "bt_save"
        Me.bt_save.Size = New System.Drawing.Size(60, 56)
        Me.bt_save.TabIndex = 2
        Me.bt_save.UseVisualStyleBackColor = False
        '
        'new_task
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ClientSize = New System.Drawing.Size(357, 189)
        Me.Controls.Add(Me.bt_cancel)
        Me.Controls.Add(Me.bt_save)
        Me.Controls.Add(Me.lb)
        Me.Controls.Add(Me.tb_new)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "new_task"
        Me.Text = "new_task"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tb_new As TextBox
    Friend WithEvents lb As Label
    Friend WithEvents bt_save As Button
    Friend WithEvents bt_cancel As Button
End Class
