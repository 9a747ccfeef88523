<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class version_check
    Inherits System.Windows.Forms.Form

    'Form は dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.is_update_check = New System.Windows.Forms.CheckBox
        Me.b2 = New System.Windows.Forms.Button
        Me.b1 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lb_message = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'is_update_check
        '
        Me.is_update_check.AutoSize = True
        Me.is_update_check.Location = New System.Drawing.Point(12, 104)
        Me.is_update_check.Name = "is_update_check"
        Me.is_update_check.Size = New System.Drawing.Size(119, 16)
        Me.is_update_check.TabIndex = 0
        Me.is_update_check.Text = "起動時にチェックする"
        Me.is_update_check.UseVisualStyleBackColor = True
        '
        'b2
        '
        Me.b2.Location = New System.Drawing.Point(211, 99)
        Me.b2.Name = "b2"
        Me.b2.Size = New System.Drawing.Size(97, 23)
        Me.b2.TabIndex = 1
        Me.b2.Text = "はい"
        Me.b2.UseVisualStyleBackColor = True
        '
        'b1
        '
        Me.b1.Location = New System.Drawing.Point(314, 99)
        Me.b1.Name = "b1"
        Me.b1.Size = New System.Drawing.Size(81, 23)
        Me.b1.TabIndex = 2
        Me.b1.Text = "いいえ"
        Me.b1.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'lb_message
        '
        Me.lb_message.AutoSize = True
        Me.lb_message.Location = New System.Drawing.Point(93, 12)
        Me.lb_message.Name = "lb_message"
        Me.lb_message.Size = New System.Drawing.Size(38, 12)
        Me.lb_message.TabIndex = 4
        Me.lb_message.Text = "Label1"
        '
        'version_check
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(407, 127)
        Me.Controls.Add(Me.lb_message)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.b1)
        Me.Controls.Add(Me.b2)
        Me.Controls.Add(Me.is_update_check)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "version_check"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "最新バージョンの確認"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents is_update_check As System.Windows.Forms.CheckBox
    Friend WithEvents b2 As System.Windows.Forms.Button
    Friend WithEvents b1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lb_message As System.Windows.Forms.Label
End Class
