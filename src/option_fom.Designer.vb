<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class option_fom
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TREENODE1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("カテゴリ編集")
        Dim TREENODE2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("タスク名入力履歴")
        Dim TREENODE3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("備考欄入力履歴")
        Dim TREENODE4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("入力履歴管理", New System.Windows.Forms.TreeNode() {TREENODE2, TREENODE3})
        Dim TREENODE5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("重要度の編集")
        Dim TREENODE6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("パスワードの設定")
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.option_tree = New System.Windows.Forms.TreeView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.cat_name = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cat_grid = New System.Windows.Forms.DataGridView
        Me.cat_context = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.削除ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.history_grid = New System.Windows.Forms.DataGridView
        Me.history_context = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.primary_value = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.primary_bt = New System.Windows.Forms.Button
        Me.primary_name = New System.Windows.Forms.TextBox
        Me.primary_grid = New System.Windows.Forms.DataGridView
        Me.primary_context = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.削除ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.primary_color = New System.Windows.Forms.TextBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.pass_text_re = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.pass_text = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.none_pass = New System.Windows.Forms.RadioButton
        Me.use_pass = New System.Windows.Forms.RadioButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        CType(Me.cat_grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cat_context.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.history_grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.history_context.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.primary_grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.primary_context.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'option_tree
        '
        Me.option_tree.Location = New System.Drawing.Point(12, 12)
        Me.option_tree.Name = "option_tree"
        TREENODE1.Name = "ノード2"
        TREENODE1.Text = "カテゴリ編集"
        TREENODE2.Name = "ノード4"
        TREENODE2.Text = "タスク名入力履歴"
        TREENODE3.Name = "ノード5"
        TREENODE3.Text = "備考欄入力履歴"
        TREENODE4.Name = "ノード0"
        TREENODE4.Text = "入力履歴管理"
        TREENODE5.Name = "ノード0"
        TREENODE5.Text = "重要度の編集"
        TREENODE6.Name = "ノード1"
        TREENODE6.Text = "パスワードの設定"
        Me.option_tree.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TREENODE1, TREENODE4, TREENODE5, TREENODE6})
        Me.option_tree.Size = New System.Drawing.Size(143, 337)
        Me.option_tree.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Panel1.Location = New System.Drawing.Point(12, 355)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(645, 1)
        Me.Panel1.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(568, 362)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(89, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "閉じる"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.cat_name)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cat_grid)
        Me.GroupBox1.Location = New System.Drawing.Point(161, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(496, 337)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "カテゴリ編集"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(351, 31)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(139, 23)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "カテゴリ新規作成"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'cat_name
        '
        Me.cat_name.Location = New System.Drawing.Point(73, 33)
        Me.cat_name.MaxLength = 50
        Me.cat_name.Name = "cat_name"
        Me.cat_name.Size = New System.Drawing.Size(272, 19)
        Me.cat_name.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "カテゴリ名 : "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 77)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "作成済みカテゴリ一覧"
        '
        'cat_grid
        '
        Me.cat_grid.AllowUserToAddRows = False
        Me.cat_grid.AllowUserToDeleteRows = False
        Me.cat_grid.AllowUserToResizeColumns = False
        Me.cat_grid.AllowUserToResizeRows = False
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.cat_grid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle17
        Me.cat_grid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.cat_grid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.cat_grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.cat_grid.ContextMenuStrip = Me.cat_context
        Me.cat_grid.GridColor = System.Drawing.Color.LightGray
        Me.cat_grid.Location = New System.Drawing.Point(6, 92)
        Me.cat_grid.Name = "cat_grid"
        Me.cat_grid.ReadOnly = True
        Me.cat_grid.RowTemplate.Height = 21
        Me.cat_grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.cat_grid.Size = New System.Drawing.Size(484, 239)
        Me.cat_grid.TabIndex = 0
        '
        'cat_context
        '
        Me.cat_context.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.削除ToolStripMenuItem1})
        Me.cat_context.Name = "cat_context"
        Me.cat_context.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.cat_context.Size = New System.Drawing.Size(95, 26)
        '
        '削除ToolStripMenuItem1
        '
        Me.削除ToolStripMenuItem1.Image = My.Resources.Resources.delete
        Me.削除ToolStripMenuItem1.Name = "削除ToolStripMenuItem1"
        Me.削除ToolStripMenuItem1.Size = New System.Drawing.Size(94, 22)
        Me.削除ToolStripMenuItem1.Text = "削除"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.history_grid)
        Me.GroupBox2.Location = New System.Drawing.Point(161, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(496, 337)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "タスク名入力履歴"
        '
        'history_grid
        '
        Me.history_grid.AllowUserToAddRows = False
        Me.history_grid.AllowUserToDeleteRows = False
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.history_grid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle33
        Me.history_grid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.history_grid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.history_grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.history_grid.ContextMenuStrip = Me.history_context
        Me.history_grid.GridColor = System.Drawing.Color.LightGray
        Me.history_grid.Location = New System.Drawing.Point(6, 18)
        Me.history_grid.Name = "history_grid"
        Me.history_grid.ReadOnly = True
        Me.history_grid.RowTemplate.Height = 21
        Me.history_grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.history_grid.Size = New System.Drawing.Size(484, 313)
        Me.history_grid.TabIndex = 0
        '
        'history_context
        '
        Me.history_context.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.削除ToolStripMenuItem})
        Me.history_context.Name = "history_context"
        Me.history_context.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.history_context.Size = New System.Drawing.Size(95, 26)
        '
        '削除ToolStripMenuItem
        '
        Me.削除ToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.削除ToolStripMenuItem.Name = "削除ToolStripMenuItem"
        Me.削除ToolStripMenuItem.Size = New System.Drawing.Size(94, 22)
        Me.削除ToolStripMenuItem.Text = "削除"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.primary_value)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.primary_bt)
        Me.GroupBox3.Controls.Add(Me.primary_name)
        Me.GroupBox3.Controls.Add(Me.primary_grid)
        Me.GroupBox3.Controls.Add(Me.primary_color)
        Me.GroupBox3.Controls.Add(Me.Button3)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Location = New System.Drawing.Point(161, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(496, 337)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "重要度の編集"
        '
        'primary_value
        '
        Me.primary_value.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.primary_value.FormattingEnabled = True
        Me.primary_value.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.primary_value.Location = New System.Drawing.Point(142, 40)
        Me.primary_value.Name = "primary_value"
        Me.primary_value.Size = New System.Drawing.Size(42, 20)
        Me.primary_value.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 85)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(122, 12)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "登録済みの重要度一覧"
        '
        'primary_bt
        '
        Me.primary_bt.Location = New System.Drawing.Point(284, 24)
        Me.primary_bt.Name = "primary_bt"
        Me.primary_bt.Size = New System.Drawing.Size(124, 29)
        Me.primary_bt.TabIndex = 9
        Me.primary_bt.Text = "追加"
        Me.primary_bt.UseVisualStyleBackColor = True
        '
        'primary_name
        '
        Me.primary_name.Location = New System.Drawing.Point(142, 18)
        Me.primary_name.Name = "primary_name"
        Me.primary_name.Size = New System.Drawing.Size(100, 19)
        Me.primary_name.TabIndex = 8
        '
        'primary_grid
        '
        Me.primary_grid.AllowUserToAddRows = False
        Me.primary_grid.AllowUserToDeleteRows = False
        DataGridViewCellStyle34.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.primary_grid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle34
        Me.primary_grid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.primary_grid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.primary_grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.primary_grid.ContextMenuStrip = Me.primary_context
        Me.primary_grid.GridColor = System.Drawing.Color.LightGray
        Me.primary_grid.Location = New System.Drawing.Point(8, 100)
        Me.primary_grid.Name = "primary_grid"
        Me.primary_grid.ReadOnly = True
        Me.primary_grid.RowTemplate.Height = 21
        Me.primary_grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.primary_grid.Size = New System.Drawing.Size(482, 231)
        Me.primary_grid.TabIndex = 7
        '
        'primary_context
        '
        Me.primary_context.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.削除ToolStripMenuItem2})
        Me.primary_context.Name = "primary_context"
        Me.primary_context.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.primary_context.Size = New System.Drawing.Size(95, 26)
        '
        '削除ToolStripMenuItem2
        '
        Me.削除ToolStripMenuItem2.Image = My.Resources.Resources.delete
        Me.削除ToolStripMenuItem2.Name = "削除ToolStripMenuItem2"
        Me.削除ToolStripMenuItem2.Size = New System.Drawing.Size(94, 22)
        Me.削除ToolStripMenuItem2.Text = "削除"
        '
        'primary_color
        '
        Me.primary_color.BackColor = System.Drawing.Color.Black
        Me.primary_color.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.primary_color.Location = New System.Drawing.Point(142, 62)
        Me.primary_color.Name = "primary_color"
        Me.primary_color.ReadOnly = True
        Me.primary_color.Size = New System.Drawing.Size(26, 12)
        Me.primary_color.TabIndex = 4
        Me.primary_color.Visible = False
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("MS UI Gothic", 8.0!)
        Me.Button3.Location = New System.Drawing.Point(176, 60)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(66, 17)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "カラー選択"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(75, 62)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 12)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "文字色"
        Me.Label5.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(75, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "重要度"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(75, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "重要度名"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.pass_text_re)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.Button4)
        Me.GroupBox4.Controls.Add(Me.pass_text)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.none_pass)
        Me.GroupBox4.Controls.Add(Me.use_pass)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Location = New System.Drawing.Point(161, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(496, 118)
        Me.GroupBox4.TabIndex = 12
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "パスワードの設定"
        '
        'pass_text_re
        '
        Me.pass_text_re.Location = New System.Drawing.Point(174, 74)
        Me.pass_text_re.Name = "pass_text_re"
        Me.pass_text_re.Size = New System.Drawing.Size(120, 19)
        Me.pass_text_re.TabIndex = 7
        Me.pass_text_re.UseSystemPasswordChar = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(31, 77)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 12)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "パスワード確認"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(342, 43)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(131, 34)
        Me.Button4.TabIndex = 5
        Me.Button4.Text = "パスワードの設定"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'pass_text
        '
        Me.pass_text.Location = New System.Drawing.Point(174, 52)
        Me.pass_text.Name = "pass_text"
        Me.pass_text.Size = New System.Drawing.Size(120, 19)
        Me.pass_text.TabIndex = 4
        Me.pass_text.UseSystemPasswordChar = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(31, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 12)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "パスワード"
        '
        'none_pass
        '
        Me.none_pass.AutoSize = True
        Me.none_pass.Location = New System.Drawing.Point(225, 29)
        Me.none_pass.Name = "none_pass"
        Me.none_pass.Size = New System.Drawing.Size(44, 16)
        Me.none_pass.TabIndex = 2
        Me.none_pass.TabStop = True
        Me.none_pass.Text = "無し"
        Me.none_pass.UseVisualStyleBackColor = True
        '
        'use_pass
        '
        Me.use_pass.AutoSize = True
        Me.use_pass.Location = New System.Drawing.Point(176, 29)
        Me.use_pass.Name = "use_pass"
        Me.use_pass.Size = New System.Drawing.Size(43, 16)
        Me.use_pass.TabIndex = 1
        Me.use_pass.TabStop = True
        Me.use_pass.Text = "有り"
        Me.use_pass.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(30, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 12)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "パスワードの使用"
        '
        'option_fom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(667, 390)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.option_tree)
        Me.Name = "option_fom"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "オプション"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.cat_grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cat_context.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.history_grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.history_context.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.primary_grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.primary_context.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents option_tree As System.Windows.Forms.TreeView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cat_name As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cat_grid As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents history_grid As System.Windows.Forms.DataGridView
    Friend WithEvents history_context As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 削除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cat_context As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 削除ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents primary_color As System.Windows.Forms.TextBox
    Friend WithEvents primary_grid As System.Windows.Forms.DataGridView
    Friend WithEvents primary_bt As System.Windows.Forms.Button
    Friend WithEvents primary_name As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents primary_value As System.Windows.Forms.ComboBox
    Friend WithEvents primary_context As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 削除ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents pass_text As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents none_pass As System.Windows.Forms.RadioButton
    Friend WithEvents use_pass As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents pass_text_re As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
