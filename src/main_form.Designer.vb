<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class main_form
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle73 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle85 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle86 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle87 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle88 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle89 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle90 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle91 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle92 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle74 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle82 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle75 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle76 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle77 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle78 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle79 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ComponentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(main_form))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.over_group = New System.Windows.Forms.GroupBox()
        Me.task_over = New System.Windows.Forms.DataGridView()
        Me.task_over_context = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.編集ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.完了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.削除ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.finish_group = New System.Windows.Forms.GroupBox()
        Me.task_finish = New System.Windows.Forms.DataGridView()
        Me.task_finish_context = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.編集ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.削除ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.active_group = New System.Windows.Forms.GroupBox()
        Me.task_active = New System.Windows.Forms.DataGridView()
        Me.task_active_context = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.編集ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.完了済みToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.search_grid_group = New System.Windows.Forms.GroupBox()
        Me.task_search = New System.Windows.Forms.DataGridView()
        Me.task_search_context = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.編集ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.完了ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.削除ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.search_group = New System.Windows.Forms.GroupBox()
        Me.search_cat = New System.Windows.Forms.ComboBox()
        Me.search_end_day = New System.Windows.Forms.DateTimePicker()
        Me.search_start_day = New System.Windows.Forms.DateTimePicker()
        Me.search_ch_cat = New System.Windows.Forms.CheckBox()
        Me.search_rd_finished = New System.Windows.Forms.RadioButton()
        Me.search_rd_over = New System.Windows.Forms.RadioButton()
        Me.search_rd_active = New System.Windows.Forms.RadioButton()
        Me.search_rd_all = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.search_ch_range = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.search_task_bt = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ファイルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.新規タスク作成ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バックアップToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ツールToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.一覧を更新ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.オプションToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヘルプToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バージョン情報ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.最新バージョンのチェックToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lb_now = New System.Windows.Forms.Label()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.over_group.SuspendLayout()
        CType(Me.task_over, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.task_over_context.SuspendLayout()
        Me.finish_group.SuspendLayout()
        CType(Me.task_finish, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.task_finish_context.SuspendLayout()
        Me.active_group.SuspendLayout()
        CType(Me.task_active, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.task_active_context.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.search_grid_group.SuspendLayout()
        CType(Me.task_search, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.task_search_context.SuspendLayout()
        Me.search_group.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.Location = New System.Drawing.Point(12, 33)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(819, 411)
        Me.TabControl1.TabIndex = 9
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.over_group)
        Me.TabPage1.Controls.Add(Me.finish_group)
        Me.TabPage1.Controls.Add(Me.active_group)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(811, 384)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ホーム"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'over_group
        '
        Me.over_group.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.over_group.Controls.Add(Me.task_over)
        Me.over_group.Location = New System.Drawing.Point(3, 112)
        Me.over_group.Name = "over_group"
        Me.over_group.Size = New System.Drawing.Size(805, 130)
        Me.over_group.TabIndex = 3
        Me.over_group.TabStop = False
        Me.over_group.Text = "期限切れのタスク"
        '
        'task_over
        '
        Me.task_over.AllowUserToAddRows = False
        Me.task_over.AllowUserToDeleteRows = False
        DataGridViewCellStyle73.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.task_over.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle73
        Me.task_over.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.task_over.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.task_over.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle85.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle85.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle85.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle85.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle85.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle85.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle85.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.task_over.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle85
        Me.task_over.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.task_over.ContextMenuStrip = Me.task_over_context
        DataGridViewCellStyle86.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle86.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle86.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle86.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle86.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle86.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle86.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.task_over.DefaultCellStyle = DataGridViewCellStyle86
        Me.task_over.GridColor = System.Drawing.Color.LightGray
        Me.task_over.Location = New System.Drawing.Point(6, 18)
        Me.task_over.MultiSelect = False
        Me.task_over.Name = "task_over"
        Me.task_over.ReadOnly = True
        DataGridViewCellStyle87.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle87.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle87.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle87.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle87.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle87.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle87.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.task_over.RowHeadersDefaultCellStyle = DataGridViewCellStyle87
        Me.task_over.RowTemplate.Height = 21
        Me.task_over.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.task_over.Size = New System.Drawing.Size(793, 106)
        Me.task_over.TabIndex = 0
        '
        'task_over_context
        '
        Me.task_over_context.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.編集ToolStripMenuItem1, Me.ToolStripSeparator2, Me.完了ToolStripMenuItem, Me.ToolStripSeparator3, Me.削除ToolStripMenuItem1})
        Me.task_over_context.Name = "task_over_context"
        Me.task_over_context.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.task_over_context.Size = New System.Drawing.Size(95, 82)
        '
        '編集ToolStripMenuItem1
        '
        Me.編集ToolStripMenuItem1.Image = My.Resources.Resources.erase3
        Me.編集ToolStripMenuItem1.Name = "編集ToolStripMenuItem1"
        Me.編集ToolStripMenuItem1.Size = New System.Drawing.Size(94, 22)
        Me.編集ToolStripMenuItem1.Text = "編集"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(91, 6)
        '
        '完了ToolStripMenuItem
        '
        Me.完了ToolStripMenuItem.Image = My.Resources.Resources.finish
        Me.完了ToolStripMenuItem.Name = "完了ToolStripMenuItem"
        Me.完了ToolStripMenuItem.Size = New System.Drawing.Size(94, 22)
        Me.完了ToolStripMenuItem.Text = "完了"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(91, 6)
        '
        '削除ToolStripMenuItem1
        '
        Me.削除ToolStripMenuItem1.Image = My.Resources.Resources.delete
        Me.削除ToolStripMenuItem1.Name = "削除ToolStripMenuItem1"
        Me.削除ToolStripMenuItem1.Size = New System.Drawing.Size(94, 22)
        Me.削除ToolStripMenuItem1.Text = "削除"
        '
        'finish_group
        '
        Me.finish_group.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.finish_group.Controls.Add(Me.task_finish)
        Me.finish_group.Location = New System.Drawing.Point(3, 248)
        Me.finish_group.Name = "finish_group"
        Me.finish_group.Size = New System.Drawing.Size(805, 130)
        Me.finish_group.TabIndex = 2
        Me.finish_group.TabStop = False
        Me.finish_group.Text = "完了済みのタスク"
        '
        'task_finish
        '
        Me.task_finish.AllowDrop = True
        Me.task_finish.AllowUserToAddRows = False
        Me.task_finish.AllowUserToDeleteRows = False
        DataGridViewCellStyle88.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.task_finish.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle88
        Me.task_finish.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.task_finish.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.task_finish.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle89.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle89.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle89.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle89.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle89.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle89.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle89.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.task_finish.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle89
        Me.task_finish.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.task_finish.ContextMenuStrip = Me.task_finish_context
        DataGridViewCellStyle90.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle90.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle90.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle90.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle90.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle90.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle90.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.task_finish.DefaultCellStyle = DataGridViewCellStyle90
        Me.task_finish.GridColor = System.Drawing.Color.LightGray
        Me.task_finish.Location = New System.Drawing.Point(6, 18)
        Me.task_finish.Name = "task_finish"
        Me.task_finish.ReadOnly = True
        DataGridViewCellStyle91.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle91.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle91.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle91.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle91.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle91.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle91.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.task_finish.RowHeadersDefaultCellStyle = DataGridViewCellStyle91
        Me.task_finish.RowTemplate.Height = 21
        Me.task_finish.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.task_finish.Size = New System.Drawing.Size(793, 106)
        Me.task_finish.TabIndex = 0
        '
        'task_finish_context
        '
        Me.task_finish_context.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.編集ToolStripMenuItem2, Me.ToolStripSeparator6, Me.削除ToolStripMenuItem2})
        Me.task_finish_context.Name = "task_finish_context"
        Me.task_finish_context.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.task_finish_context.Size = New System.Drawing.Size(95, 54)
        '
        '編集ToolStripMenuItem2
        '
        Me.編集ToolStripMenuItem2.Image = My.Resources.Resources.erase3
        Me.編集ToolStripMenuItem2.Name = "編集ToolStripMenuItem2"
        Me.編集ToolStripMenuItem2.Size = New System.Drawing.Size(94, 22)
        Me.編集ToolStripMenuItem2.Text = "編集"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(91, 6)
        '
        '削除ToolStripMenuItem2
        '
        Me.削除ToolStripMenuItem2.Image = My.Resources.Resources.delete
        Me.削除ToolStripMenuItem2.Name = "削除ToolStripMenuItem2"
        Me.削除ToolStripMenuItem2.Size = New System.Drawing.Size(94, 22)
        Me.削除ToolStripMenuItem2.Text = "削除"
        '
        'active_group
        '
        Me.active_group.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.active_group.Controls.Add(Me.task_active)
        Me.active_group.Location = New System.Drawing.Point(3, 6)
        Me.active_group.Name = "active_group"
        Me.active_group.Size = New System.Drawing.Size(804, 100)
        Me.active_group.TabIndex = 0
        Me.active_group.TabStop = False
        Me.active_group.Text = "現在進行中のタスク"
        '
        'task_active
        '
        Me.task_active.AllowUserToAddRows = False
        Me.task_active.AllowUserToDeleteRows = False
        Me.task_active.AllowUserToOrderColumns = True
        DataGridViewCellStyle92.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(250, Byte), Integer))
        DataGridViewCellStyle92.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.task_active.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle92
        Me.task_active.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.task_active.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.task_active.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle82.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle82.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle82.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle82.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle82.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle82.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle82.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.task_active.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle82
        Me.task_active.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.task_active.ContextMenuStrip = Me.task_active_context
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle75.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle75.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle75.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle75.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle75.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle75.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.task_active.DefaultCellStyle = DataGridViewCellStyle75
        Me.task_active.GridColor = System.Drawing.Color.LightGray
        Me.task_active.Location = New System.Drawing.Point(6, 18)
        Me.task_active.MultiSelect = False
        Me.task_active.Name = "task_active"
        Me.task_active.ReadOnly = True
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle76.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle76.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle76.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle76.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle76.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle76.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.task_active.RowHeadersDefaultCellStyle = DataGridViewCellStyle76
        Me.task_active.RowTemplate.Height = 21
        Me.task_active.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.task_active.Size = New System.Drawing.Size(792, 76)
        Me.task_active.TabIndex = 0
        '
        'task_active_context
        '
        Me.task_active_context.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.編集ToolStripMenuItem, Me.ToolStripSeparator4, Me.完了済みToolStripMenuItem, Me.ToolStripSeparator5, Me.削除ToolStripMenuItem})
        Me.task_active_context.Name = "task_active_context"
        Me.task_active_context.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.task_active_context.Size = New System.Drawing.Size(95, 82)
        '
        '編集ToolStripMenuItem
        '
        Me.編集ToolStripMenuItem.Image = My.Resources.Resources.erase3
        Me.編集ToolStripMenuItem.Name = "編集ToolStripMenuItem"
        Me.編集ToolStripMenuItem.Size = New System.Drawing.Size(94, 22)
        Me.編集ToolStripMenuItem.Text = "編集"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(91, 6)
        '
        '完了済みToolStripMenuItem
        '
        Me.完了済みToolStripMenuItem.Image = My.Resources.Resources.finish
        Me.完了済みToolStripMenuItem.Name = "完了済みToolStripMenuItem"
        Me.完了済みToolStripMenuItem.Size = New System.Drawing.Size(94, 22)
        Me.完了済みToolStripMenuItem.Text = "完了"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(91, 6)
        '
        '削除ToolStripMenuItem
        '
        Me.削除ToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.削除ToolStripMenuItem.Name = "削除ToolStripMenuItem"
        Me.削除ToolStripMenuItem.Size = New System.Drawing.Size(94, 22)
        Me.削除ToolStripMenuItem.Text = "削除"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.search_grid_group)
        Me.TabPage2.Controls.Add(Me.search_group)
        Me.TabPage2.Controls.Add(Me.search_task_bt)
        Me.TabPage2.ImageIndex = 1
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(811, 384)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "検索"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'search_grid_group
        '
        Me.search_grid_group.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.search_grid_group.Controls.Add(Me.task_search)
        Me.search_grid_group.Location = New System.Drawing.Point(156, 6)
        Me.search_grid_group.Name = "search_grid_group"
        Me.search_grid_group.Size = New System.Drawing.Size(649, 372)
        Me.search_grid_group.TabIndex = 3
        Me.search_grid_group.TabStop = False
        Me.search_grid_group.Text = "検索結果"
        '
        'task_search
        '
        Me.task_search.AllowUserToAddRows = False
        Me.task_search.AllowUserToDeleteRows = False
        DataGridViewCellStyle74.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.task_search.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle74
        Me.task_search.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.task_search.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.task_search.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle77.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle77.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle77.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle77.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle77.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle77.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.task_search.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle77
        Me.task_search.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.task_search.ContextMenuStrip = Me.task_search_context
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle78.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle78.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle78.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle78.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle78.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle78.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.task_search.DefaultCellStyle = DataGridViewCellStyle78
        Me.task_search.GridColor = System.Drawing.Color.LightGray
        Me.task_search.Location = New System.Drawing.Point(6, 18)
        Me.task_search.Name = "task_search"
        Me.task_search.ReadOnly = True
        DataGridViewCellStyle79.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle79.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle79.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle79.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle79.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle79.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle79.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.task_search.RowHeadersDefaultCellStyle = DataGridViewCellStyle79
        Me.task_search.RowTemplate.Height = 21
        Me.task_search.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.task_search.Size = New System.Drawing.Size(637, 348)
        Me.task_search.TabIndex = 0
        '
        'task_search_context
        '
        Me.task_search_context.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.編集ToolStripMenuItem3, Me.ToolStripSeparator9, Me.完了ToolStripMenuItem1, Me.ToolStripSeparator7, Me.削除ToolStripMenuItem3})
        Me.task_search_context.Name = "task_search_context"
        Me.task_search_context.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.task_search_context.Size = New System.Drawing.Size(95, 82)
        '
        '編集ToolStripMenuItem3
        '
        Me.編集ToolStripMenuItem3.Image = My.Resources.Resources.erase3
        Me.編集ToolStripMenuItem3.Name = "編集ToolStripMenuItem3"
        Me.編集ToolStripMenuItem3.Size = New System.Drawing.Size(94, 22)
        Me.編集ToolStripMenuItem3.Text = "編集"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(91, 6)
        '
        '完了ToolStripMenuItem1
        '
        Me.完了ToolStripMenuItem1.Image = My.Resources.Resources.finish
        Me.完了ToolStripMenuItem1.Name = "完了ToolStripMenuItem1"
        Me.完了ToolStripMenuItem1.Size = New System.Drawing.Size(94, 22)
        Me.完了ToolStripMenuItem1.Text = "完了"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(91, 6)
        '
        '削除ToolStripMenuItem3
        '
        Me.削除ToolStripMenuItem3.Image = My.Resources.Resources.delete
        Me.削除ToolStripMenuItem3.Name = "削除ToolStripMenuItem3"
        Me.削除ToolStripMenuItem3.Size = New System.Drawing.Size(94, 22)
        Me.削除ToolStripMenuItem3.Text = "削除"
        '
        'search_group
        '
        Me.search_group.Controls.Add(Me.search_cat)
        Me.search_group.Controls.Add(Me.search_end_day)
        Me.search_group.Controls.Add(Me.search_start_day)
        Me.search_group.Controls.Add(Me.search_ch_cat)
        Me.search_group.Controls.Add(Me.search_rd_finished)
        Me.search_group.Controls.Add(Me.search_rd_over)
        Me.search_group.Controls.Add(Me.search_rd_active)
        Me.search_group.Controls.Add(Me.search_rd_all)
        Me.search_group.Controls.Add(Me.Label3)
        Me.search_group.Controls.Add(Me.Label2)
        Me.search_group.Controls.Add(Me.search_ch_range)
        Me.search_group.Controls.Add(Me.Label1)
        Me.search_group.Location = New System.Drawing.Point(6, 6)
        Me.search_group.Name = "search_group"
        Me.search_group.Size = New System.Drawing.Size(144, 239)
        Me.search_group.TabIndex = 1
        Me.search_group.TabStop = False
        Me.search_group.Text = "検索条件"
        '
        'search_cat
        '
        Me.search_cat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.search_cat.Enabled = False
        Me.search_cat.FormattingEnabled = True
        Me.search_cat.Location = New System.Drawing.Point(8, 132)
        Me.search_cat.Name = "search_cat"
        Me.search_cat.Size = New System.Drawing.Size(132, 20)
        Me.search_cat.TabIndex = 3
        '
        'search_end_day
        '
        Me.search_end_day.CustomFormat = "yyyy/MM/dd"
        Me.search_end_day.Enabled = False
        Me.search_end_day.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.search_end_day.Location = New System.Drawing.Point(43, 205)
        Me.search_end_day.Name = "search_end_day"
        Me.search_end_day.Size = New System.Drawing.Size(97, 19)
        Me.search_end_day.TabIndex = 2
        '
        'search_start_day
        '
        Me.search_start_day.CustomFormat = "yyyy/MM/dd"
        Me.search_start_day.Enabled = False
        Me.search_start_day.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.search_start_day.Location = New System.Drawing.Point(43, 180)
        Me.search_start_day.Name = "search_start_day"
        Me.search_start_day.Size = New System.Drawing.Size(97, 19)
        Me.search_start_day.TabIndex = 2
        '
        'search_ch_cat
        '
        Me.search_ch_cat.AutoSize = True
        Me.search_ch_cat.Location = New System.Drawing.Point(8, 110)
        Me.search_ch_cat.Name = "search_ch_cat"
        Me.search_ch_cat.Size = New System.Drawing.Size(58, 16)
        Me.search_ch_cat.TabIndex = 2
        Me.search_ch_cat.Text = "カテゴリ"
        Me.search_ch_cat.UseVisualStyleBackColor = True
        '
        'search_rd_finished
        '
        Me.search_rd_finished.AutoSize = True
        Me.search_rd_finished.Location = New System.Drawing.Point(41, 59)
        Me.search_rd_finished.Name = "search_rd_finished"
        Me.search_rd_finished.Size = New System.Drawing.Size(70, 16)
        Me.search_rd_finished.TabIndex = 2
        Me.search_rd_finished.Text = "完了済み"
        Me.search_rd_finished.UseVisualStyleBackColor = True
        '
        'search_rd_over
        '
        Me.search_rd_over.AutoSize = True
        Me.search_rd_over.Location = New System.Drawing.Point(41, 37)
        Me.search_rd_over.Name = "search_rd_over"
        Me.search_rd_over.Size = New System.Drawing.Size(70, 16)
        Me.search_rd_over.TabIndex = 2
        Me.search_rd_over.Text = "期限切れ"
        Me.search_rd_over.UseVisualStyleBackColor = True
        '
        'search_rd_active
        '
        Me.search_rd_active.AutoSize = True
        Me.search_rd_active.Checked = True
        Me.search_rd_active.Location = New System.Drawing.Point(41, 15)
        Me.search_rd_active.Name = "search_rd_active"
        Me.search_rd_active.Size = New System.Drawing.Size(83, 16)
        Me.search_rd_active.TabIndex = 2
        Me.search_rd_active.TabStop = True
        Me.search_rd_active.Text = "現在進行中"
        Me.search_rd_active.UseVisualStyleBackColor = True
        '
        'search_rd_all
        '
        Me.search_rd_all.AutoSize = True
        Me.search_rd_all.Location = New System.Drawing.Point(41, 81)
        Me.search_rd_all.Name = "search_rd_all"
        Me.search_rd_all.Size = New System.Drawing.Size(52, 16)
        Me.search_rd_all.TabIndex = 2
        Me.search_rd_all.Text = "すべて"
        Me.search_rd_all.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 204)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "終了"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 183)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "開始"
        '
        'search_ch_range
        '
        Me.search_ch_range.AutoSize = True
        Me.search_ch_range.Location = New System.Drawing.Point(8, 164)
        Me.search_ch_range.Name = "search_ch_range"
        Me.search_ch_range.Size = New System.Drawing.Size(48, 16)
        Me.search_ch_range.TabIndex = 2
        Me.search_ch_range.Text = "期間"
        Me.search_ch_range.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "状態"
        '
        'search_task_bt
        '
        Me.search_task_bt.Location = New System.Drawing.Point(12, 251)
        Me.search_task_bt.Name = "search_task_bt"
        Me.search_task_bt.Size = New System.Drawing.Size(130, 25)
        Me.search_task_bt.TabIndex = 2
        Me.search_task_bt.Text = "検索"
        Me.search_task_bt.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(ComponentResourceManager.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "home16.png")
        Me.ImageList1.Images.SetKeyName(1, "search16.png")
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルToolStripMenuItem, Me.ツールToolStripMenuItem, Me.ヘルプToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip1.Size = New System.Drawing.Size(843, 24)
        Me.MenuStrip1.TabIndex = 12
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルToolStripMenuItem
        '
        Me.ファイルToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.新規タスク作成ToolStripMenuItem, Me.バックアップToolStripMenuItem, Me.ToolStripSeparator1, Me.終了ToolStripMenuItem})
        Me.ファイルToolStripMenuItem.Name = "ファイルToolStripMenuItem"
        Me.ファイルToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.ファイルToolStripMenuItem.Text = "ファイル(&F)"
        '
        '新規タスク作成ToolStripMenuItem
        '
        Me.新規タスク作成ToolStripMenuItem.Image = My.Resources.Resources.pencil
        Me.新規タスク作成ToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.新規タスク作成ToolStripMenuItem.Name = "新規タスク作成ToolStripMenuItem"
        Me.新規タスク作成ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.新規タスク作成ToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.新規タスク作成ToolStripMenuItem.Text = "新規タスク作成(&T)"
        '
        'バックアップToolStripMenuItem
        '
        Me.バックアップToolStripMenuItem.Name = "バックアップToolStripMenuItem"
        Me.バックアップToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.バックアップToolStripMenuItem.Text = "バックアップ(&B)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(192, 6)
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.終了ToolStripMenuItem.Text = "終了(&X)"
        '
        'ツールToolStripMenuItem
        '
        Me.ツールToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.一覧を更新ToolStripMenuItem, Me.ToolStripSeparator8, Me.オプションToolStripMenuItem})
        Me.ツールToolStripMenuItem.Name = "ツールToolStripMenuItem"
        Me.ツールToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.ツールToolStripMenuItem.Text = "ツール(&T)"
        '
        '一覧を更新ToolStripMenuItem
        '
        Me.一覧を更新ToolStripMenuItem.Name = "一覧を更新ToolStripMenuItem"
        Me.一覧を更新ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.一覧を更新ToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.一覧を更新ToolStripMenuItem.Text = "一覧を更新(&R)"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(164, 6)
        '
        'オプションToolStripMenuItem
        '
        Me.オプションToolStripMenuItem.Name = "オプションToolStripMenuItem"
        Me.オプションToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.オプションToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.オプションToolStripMenuItem.Text = "オプション(&O)"
        '
        'ヘルプToolStripMenuItem
        '
        Me.ヘルプToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.バージョン情報ToolStripMenuItem, Me.最新バージョンのチェックToolStripMenuItem})
        Me.ヘルプToolStripMenuItem.Name = "ヘルプToolStripMenuItem"
        Me.ヘルプToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.ヘルプToolStripMenuItem.Text = "ヘルプ(&H)"
        '
        'バージョン情報ToolStripMenuItem
        '
        Me.バージョン情報ToolStripMenuItem.Name = "バージョン情報ToolStripMenuItem"
        Me.バージョン情報ToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.バージョン情報ToolStripMenuItem.Text = "バージョン情報(&V)"
        '
        '最新バージョンのチェックToolStripMenuItem
        '
        Me.最新バージョンのチェックToolStripMenuItem.Name = "最新バージョンのチェックToolStripMenuItem"
        Me.最新バージョンのチェックToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.最新バージョンのチェックToolStripMenuItem.Text = "最新バージョンのチェック(&C)"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 900000
        '
        'lb_now
        '
        Me.lb_now.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb_now.AutoSize = True
        Me.lb_now.Location = New System.Drawing.Point(738, 7)
        Me.lb_now.Name = "lb_now"
        Me.lb_now.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb_now.Size = New System.Drawing.Size(38, 12)
        Me.lb_now.TabIndex = 14
        Me.lb_now.Text = "Label4"
        Me.lb_now.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Image = My.Resources.Resources.pencil
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(728, 27)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(103, 23)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "新規タスク作成"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'main_form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(843, 456)
        Me.Controls.Add(Me.lb_now)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(ComponentResourceManager.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(600, 480)
        Me.Name = "main_form"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "シンプルなスケジュール帳（仮）"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.over_group.ResumeLayout(False)
        CType(Me.task_over, System.ComponentModel.ISupportInitialize).EndInit()
        Me.task_over_context.ResumeLayout(False)
        Me.finish_group.ResumeLayout(False)
        CType(Me.task_finish, System.ComponentModel.ISupportInitialize).EndInit()
        Me.task_finish_context.ResumeLayout(False)
        Me.active_group.ResumeLayout(False)
        CType(Me.task_active, System.ComponentModel.ISupportInitialize).EndInit()
        Me.task_active_context.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.search_grid_group.ResumeLayout(False)
        CType(Me.task_search, System.ComponentModel.ISupportInitialize).EndInit()
        Me.task_search_context.ResumeLayout(False)
        Me.search_group.ResumeLayout(False)
        Me.search_group.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents active_group As System.Windows.Forms.GroupBox
    Friend WithEvents finish_group As System.Windows.Forms.GroupBox
    Friend WithEvents task_finish As System.Windows.Forms.DataGridView
    Friend WithEvents task_active As System.Windows.Forms.DataGridView
    Friend WithEvents over_group As System.Windows.Forms.GroupBox
    Friend WithEvents task_over As System.Windows.Forms.DataGridView
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ツールToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents オプションToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヘルプToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents task_search As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ファイルToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バックアップToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 終了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バージョン情報ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 新規タスク作成ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents task_active_context As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 編集ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 完了済みToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 削除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents task_over_context As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 編集ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 完了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 削除ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents task_finish_context As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 編集ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 削除ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents search_group As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents search_ch_cat As System.Windows.Forms.CheckBox
    Friend WithEvents search_ch_range As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents search_task_bt As System.Windows.Forms.Button
    Friend WithEvents search_rd_finished As System.Windows.Forms.RadioButton
    Friend WithEvents search_rd_over As System.Windows.Forms.RadioButton
    Friend WithEvents search_rd_active As System.Windows.Forms.RadioButton
    Friend WithEvents search_rd_all As System.Windows.Forms.RadioButton
    Friend WithEvents search_start_day As System.Windows.Forms.DateTimePicker
    Friend WithEvents search_cat As System.Windows.Forms.ComboBox
    Friend WithEvents search_end_day As System.Windows.Forms.DateTimePicker
    Friend WithEvents search_grid_group As System.Windows.Forms.GroupBox
    Friend WithEvents task_search_context As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 編集ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 削除ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lb_now As System.Windows.Forms.Label
    Friend WithEvents 一覧を更新ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 完了ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 最新バージョンのチェックToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

End Class
