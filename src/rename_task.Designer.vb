<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class rename_task
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lb = New System.Windows.Forms.Label()
        Me.tb = New System.Windows.Forms.TextBox()
        Me.bt_cancel = New System.Windows.Forms.Button()
        Me.bt_rename = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lb
        '
        Me.lb.AutoSize = True
        Me.lb.Font = New System.Drawing.Font("Microsoft Tai Le", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lb.Location = New System.Drawing.Point(36, 34)
        Me.lb.Name = "lb"
        Me.lb.Size = New System.Drawing.Size(133, 26)
        Me.lb.TabIndex = 5
        Me.lb.Text = "Rename task"
        '
        'tb
        '
        Me.tb.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb.Location = New System.Drawing.Point(41, 82)
        Me.tb.Name = "tb"
        Me.tb.Size = New System.Drawing.Size(313, 30)
        Me.tb.TabIndex = 4
        '
        'bt_cancel
        '
        Me.bt_cancel.BackColor = System.Drawing.SystemColors.HighlightText
        Me.bt_cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_cancel.Image = Global.mtft.My.Resources.Resources.cancel
        Me.bt_cancel.Location = New System.Drawing.Point(253, 139)
        Me.bt_cancel.Name = "bt_cancel"
        Me.bt_cancel.Size = New System.Drawing.Size(60, 56)
        Me.bt_cancel.TabIndex = 7
        Me.bt_cancel.UseVisualStyleBackColor = False
        '
        'bt_rename
        '
        Me.bt_rename.BackColor = System.Drawing.SystemColors.HighlightText
        Me.bt_rename.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_rename.Image = Global.mtft.My.Resources.Resources.rename
        Me.bt_rename.Location = New System.Drawing.Point(69, 139)
        Me.bt_rename.Name = "bt_rename"
        Me.bt_rename.Size = New System.Drawing.Size(60, 56)
        Me.bt_rename.TabIndex = 6
        Me.bt_rename.UseVisualStyleBackColor = False
        '
        'rename_task
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.HighlightText
        Me.ClientSize = New System.Drawing.Size(405, 237)
        Me.Controls.Add(Me.bt_cancel)
        Me.Controls.Add(Me.bt_rename)
        Me.Controls.Add(Me.lb)
        Me.Controls.Add(Me.tb)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "rename_task"
        Me.Text = "rename task"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents bt_cancel As Button
    Friend WithEvents bt_rename As Button
    Friend WithEvents lb As Label
    Friend WithEvents tb As TextBox
End Class
