<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Input_form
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
        Me.add_task_bt = New System.Windows.Forms.Button()
        Me.input_comment = New System.Windows.Forms.ComboBox()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.is_continue = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(185, 61)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(89, 20)
        Me.Button4.TabIndex = 2
        Me.Button4.Text = "カテゴリ作成"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'input_category
        '
        Me.input_category.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.input_category.FormattingEnabled = True
        Me.input_category.Location = New System.Drawing.Point(9, 62)
        Me.input_category.Name = "input_category"
        Me.input_category.Size = New System.Drawing.Size(170, 20)
        Me.input_category.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 160)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "備考"
        '
        'input_name
        '
        Me.input_name.FormattingEnabled = True
        Me.input_name.Location = New System.Drawing.Point(9, 24)
        Me.input_name.MaxLength = 50
        Me.input_name.Name = "input_name"
        Me.input_name.Size = New System.Drawing.Size(265, 20)
        Me.input_name.TabIndex = 0
        '
        'input_end_day
        '
        Me.input_end_day.CustomFormat = "yyyy/MM/dd HH:mm"
        Me.input_end_day.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.input_end_day.Location = New System.Drawing.Point(144, 100)
        Me.input_end_day.Name = "input_end_day"
        Me.input_end_day.Size = New System.Drawing.Size(130, 19)
        Me.input_end_day.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(149, 85)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 12)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "終了日"
        '
        'input_start_day
        '
        Me.input_start_day.CustomFormat = "yyyy/MM/dd HH:mm"
        Me.input_start_day.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.input_start_day.Location = New System.Drawing.Point(9, 100)
        Me.input_start_day.Name = "input_start_day"
        Me.input_start_day.Size = New System.Drawing.Size(130, 19)
        Me.input_start_day.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "開始日"
        '
        'input_primary
        '
        Me.input_primary.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.input_primary.FormattingEnabled = True
        Me.input_primary.Location = New System.Drawing.Point(9, 137)
        Me.input_primary.Name = "input_primary"
        Me.input_primary.Size = New System.Drawing.Size(265, 20)
        Me.input_primary.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 122)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "重要度"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 12)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "タスク名"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 12)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "所属カテゴリ"
        '
        'add_task_bt
        '
        Me.add_task_bt.Cursor = System.Windows.Forms.Cursors.Default
        Me.add_task_bt.Location = New System.Drawing.Point(38, 211)
        Me.add_task_bt.Name = "add_task_bt"
        Me.add_task_bt.Size = New System.Drawing.Size(132, 38)
        Me.add_task_bt.TabIndex = 8
        Me.add_task_bt.Text = "新規作成"
        Me.add_task_bt.UseVisualStyleBackColor = True
        '
        'input_comment
        '
        Me.input_comment.FormattingEnabled = True
        Me.input_comment.ItemHeight = 12
        Me.input_comment.Location = New System.Drawing.Point(9, 175)
        Me.input_comment.MaxLength = 50
        Me.input_comment.Name = "input_comment"
        Me.input_comment.Size = New System.Drawing.Size(265, 20)
        Me.input_comment.TabIndex = 7
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(176, 227)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 22)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "閉じる"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'is_continue
        '
        Me.is_continue.AutoSize = True
        Me.is_continue.Location = New System.Drawing.Point(177, 211)
        Me.is_continue.Name = "is_continue"
        Me.is_continue.Size = New System.Drawing.Size(72, 16)
        Me.is_continue.TabIndex = 9
        Me.is_continue.Text = "連続入力"
        Me.is_continue.UseVisualStyleBackColor = True
        '
        'Input_form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(284, 261)
        Me.Controls.Add(Me.is_continue)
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
        Me.Controls.Add(Me.add_task_bt)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Input_form"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "タスクの新規作成"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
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
    Friend WithEvents add_task_bt As System.Windows.Forms.Button
    Friend WithEvents input_comment As System.Windows.Forms.ComboBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents is_continue As System.Windows.Forms.CheckBox
End Class
