<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class edit_form
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.input_comment = New System.Windows.Forms.ComboBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.input_category = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.input_name = New System.Windows.Forms.ComboBox()
        Me.input_end_day = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.input_start_day = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.input_primary = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.task_status_go = New System.Windows.Forms.RadioButton()
        Me.task_status_finish = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'input_comment
        '
        Me.input_comment.FormattingEnabled = True
        Me.input_comment.ItemHeight = 12
        Me.input_comment.Location = New System.Drawing.Point(9, 175)
        Me.input_comment.MaxLength = 50
        Me.input_comment.Name = "input_comment"
        Me.input_comment.Size = New System.Drawing.Size(263, 20)
        Me.input_comment.TabIndex = 43
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(191, 61)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(84, 20)
        Me.Button4.TabIndex = 39
        Me.Button4.Text = "カテゴリ作成"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'input_category
        '
        Me.input_category.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.input_category.FormattingEnabled = True
        Me.input_category.Location = New System.Drawing.Point(9, 62)
        Me.input_category.Name = "input_category"
        Me.input_category.Size = New System.Drawing.Size(176, 20)
        Me.input_category.TabIndex = 38
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 160)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 49
        Me.Label6.Text = "備考"
        '
        'input_name
        '
        Me.input_name.FormattingEnabled = True
        Me.input_name.Location = New System.Drawing.Point(9, 24)
        Me.input_name.MaxLength = 50
        Me.input_name.Name = "input_name"
        Me.input_name.Size = New System.Drawing.Size(266, 20)
        Me.input_name.TabIndex = 37
        '
        'input_end_day
        '
        Me.input_end_day.CustomFormat = "yyyy/MM/dd HH:mm"
        Me.input_end_day.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.input_end_day.Location = New System.Drawing.Point(145, 100)
        Me.input_end_day.Name = "input_end_day"
        Me.input_end_day.Size = New System.Drawing.Size(130, 19)
        Me.input_end_day.TabIndex = 41
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(150, 85)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 12)
        Me.Label5.TabIndex = 48
        Me.Label5.Text = "終了日"
        '
        'input_start_day
        '
        Me.input_start_day.CustomFormat = "yyyy/MM/dd HH:mm"
        Me.input_start_day.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.input_start_day.Location = New System.Drawing.Point(9, 100)
        Me.input_start_day.Name = "input_start_day"
        Me.input_start_day.Size = New System.Drawing.Size(130, 19)
        Me.input_start_day.TabIndex = 40
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "開始日"
        '
        'input_primary
        '
        Me.input_primary.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.input_primary.FormattingEnabled = True
        Me.input_primary.Location = New System.Drawing.Point(9, 137)
        Me.input_primary.Name = "input_primary"
        Me.input_primary.Size = New System.Drawing.Size(266, 20)
        Me.input_primary.TabIndex = 42
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 122)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "重要度"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 12)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "タスク名"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 12)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "所属カテゴリ"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(9, 246)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(161, 24)
        Me.Button1.TabIndex = 50
        Me.Button1.Text = "修正"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(176, 246)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(96, 23)
        Me.Button2.TabIndex = 51
        Me.Button2.Text = "キャンセル"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 198)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 52
        Me.Label7.Text = "状態"
        '
        'task_status_go
        '
        Me.task_status_go.AutoSize = True
        Me.task_status_go.Location = New System.Drawing.Point(9, 213)
        Me.task_status_go.Name = "task_status_go"
        Me.task_status_go.Size = New System.Drawing.Size(47, 16)
        Me.task_status_go.TabIndex = 53
        Me.task_status_go.TabStop = True
        Me.task_status_go.Text = "未完"
        Me.task_status_go.UseVisualStyleBackColor = True
        '
        'task_status_finish
        '
        Me.task_status_finish.AutoSize = True
        Me.task_status_finish.Location = New System.Drawing.Point(62, 213)
        Me.task_status_finish.Name = "task_status_finish"
        Me.task_status_finish.Size = New System.Drawing.Size(47, 16)
        Me.task_status_finish.TabIndex = 54
        Me.task_status_finish.TabStop = True
        Me.task_status_finish.Text = "完了"
        Me.task_status_finish.UseVisualStyleBackColor = True
        '
        'edit_form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(284, 282)
        Me.Controls.Add(Me.task_status_finish)
        Me.Controls.Add(Me.task_status_go)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.input_comment)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.input_category)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.input_name)
        Me.Controls.Add(Me.input_end_day)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.input_start_day)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.input_primary)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "edit_form"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "タスク内容の編集"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents input_comment As System.Windows.Forms.ComboBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents input_category As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents input_name As System.Windows.Forms.ComboBox
    Friend WithEvents input_end_day As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents input_start_day As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents input_primary As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents task_status_go As System.Windows.Forms.RadioButton
    Friend WithEvents task_status_finish As System.Windows.Forms.RadioButton
End Class
