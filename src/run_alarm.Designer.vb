<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class run_alarm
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
        Me.id = New System.Windows.Forms.Label()
        Me.bt_close = New System.Windows.Forms.Button()
        Me.bt_renew = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'id
        '
        Me.id.AutoSize = True
        Me.id.Font = New System.Drawing.Font("Microsoft Tai Le", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.id.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.id.Location = New System.Drawing.Point(59, 17)
        Me.id.Name = "id"
        Me.id.Size = New System.Drawing.Size(57, 23)
        Me.id.TabIndex = 9
        Me.id.Text = "Hour"
        '
        'bt_close
        '
        Me.bt_close.BackColor = System.Drawing.Color.DarkOrange
        Me.bt_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_close.Location = New System.Drawing.Point(216, 65)
        Me.bt_close.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(93, 38)
        Me.bt_close.TabIndex = 10
        Me.bt_close.Text = "Close"
        Me.bt_close.UseVisualStyleBackColor = False
        '
        'bt_renew
        '
        Me.bt_renew.BackColor = System.Drawing.Color.DarkOrange
        Me.bt_renew.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_renew.Location = New System.Drawing.Point(51, 65)
        Me.bt_renew.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.bt_renew.Name = "bt_renew"
        Me.bt_renew.Size = New System.Drawing.Size(93, 38)
        Me.bt_renew.TabIndex = 11
        Me.bt_renew.Text = "Renew"
        Me.bt_renew.UseVisualStyleBackColor = False
        '
        'run_alarm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Beige
        Me.ClientSize = New System.Drawing.Size(367, 117)
        Me.Controls.Add(Me.bt_renew)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.id)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "run_alarm"
        Me.Text = "notification"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents id As Label
    Friend WithEvents bt_close As Button
    Friend WithEvents bt_renew As Button
End Class
