''' <summary>
''' Main window of a task scheduler. It shows tasks in four DataGridViews (task_active, task_over,
''' task_finish and task_search), reads and writes them through db_connect, and fills and colours
''' them through dg_set, dg_design and set_combo. Load restores window size, position and column
''' order from option_table row id 1, upgrades the schema when the stored db_version differs from
''' need_db_version, may check for a newer release and may ask for a password; FormClosing writes
''' size, position and column order back. Context menus, drag and drop and the search panel mark
''' tasks finished, delete them or open edit_form, then reload the affected grids. In every grid,
''' cell 6 holds the task_id that these handlers read.
''' </summary>
Public Class main_form
    ''' <summary>
    ''' Main database helper. It serves set_dataset reads, execSql writes, change_to_finish, and the
    ''' password and version-check lookups.
    ''' </summary>
    Dim dbObj As New db_connect
    ''' <summary>
    ''' Shared scratch buffer for SQL text. Each handler overwrites it before use, so its value
    ''' carries no meaning from one handler to the next.
    ''' </summary>
    Dim sqlStr As String

    ''' <summary>
    ''' Second db_connect instance. In this form it is used only for setDatagrid, which fills
    ''' task_search.
    ''' </summary>
    Dim dc As New db_connect
    Dim sb As New set_combo
    Dim dd As New dg_design
    ''' <summary>
    ''' Public grid loader with one refresh method per grid. Handlers call it after any change to
    ''' task rows.
    ''' </summary>
    Public dg_s As New dg_set

    ''' <summary>
    ''' Holds the id of the task being moved to finished. Handlers read it from cell 6 before
    ''' change_to_finish, then use it to find and highlight the same row in task_finish after the
    ''' reload.
    ''' </summary>
    Dim selected_task_id As Integer
    ''' <summary>
    ''' need_db_version is the schema level this code expects. current_db_version is read from field
    ''' 10 of the option_table query at load and passed to check_db_version.
    ''' </summary>
    Dim current_db_version As Integer, need_db_version As Integer = 2

    ''' <summary>
    ''' Reused DataSet. It first holds the option_table row during Load and is disposed there; the
    ''' options handler later replaces it with the category list.
    ''' </summary>
    Dim ds As New DataSet

    ''' <summary>
    ''' Last SQL built by the search button. The delete, edit and finish handlers on task_search
    ''' rerun it so the results reflect their changes while keeping the same filters.
    ''' </summary>
    Dim before_search_sql_str As String

    ''' <summary>
    ''' Stays False until Load has finished. task_active_ColumnDisplayIndexChanged checks it, so
    ''' column moves made while the form is being set up are not copied to the other grids.
    ''' </summary>
    Dim main_form_inited As Boolean=False

    ''' <summary>
    ''' The MouseDown handlers for task_active and task_over have no Handles clause, so they are
    ''' attached here by hand. Both lead into the same drag-start logic.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

        AddHandler task_active.MouseDown, AddressOf task_active_MouseDown
        AddHandler task_over.MouseDown, AddressOf task_over_MouseDown

    End Sub

    Private Sub main_form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            ' The grids are loaded before they are styled. set_dg_design and set_col_order index
            ' columns up to 6 (up to 7 for the search grid) and would throw if the grids had no
            ' columns yet.
            refresh_datagrid()

            set_dg_design(task_active)
            set_dg_design(task_over)
            set_dg_design(task_finish)
            set_dg_search_design(task_search)

            'オプションテーブルから窓の大きさを取得
            sqlStr = "select end_size_height,end_size_width,end_position_x,end_position_y,col_active_0,col_active_1,col_active_2,col_active_3,col_active_4,col_active_5,db_version from option_table where id = 1"
            ' The fields are read later by position: 0 and 1 are size, 2 and 3 are position, 4 to
            ' 9 are column order and 10 is db_version. Reordering this select list breaks those
            ' indexes. The code assumes row id 1 exists; if it is missing, the Catch below shows
            ' the error and the rest of Load is skipped.
            ds = dbObj.set_dataset(sqlStr)

            ' Height comes from field 0 and width from field 1.
            Me.Height = CInt(ds.Tables(0).Rows(0)(0).ToString)
            Me.Width = CInt(ds.Tables(0).Rows(0)(1).ToString)

            'オプションテーブルから窓の位置を取得
            If (Not ds.Tables(0).Rows(0)(2).ToString = "0") Then
                ' An X of "0" means no saved position, so the default start location is kept. Only
                ' X is tested: a saved position of (0,120) is also ignored. FormClosing writes 0,0
                ' when the window is closed maximized or minimized.
                Me.Location = New Point(CInt(ds.Tables(0).Rows(0)(2).ToString), CInt(ds.Tables(0).Rows(0)(3).ToString))
            End If

            'カラムの表示順を設定
            set_col_order(task_active, ds)
            ' All four grids get the same col_active values, so they share one column order.
            set_col_order(task_over, ds)
            set_col_order(task_finish, ds)
            set_col_order(task_search, ds)

            '現在のデータベースバージョンを取得
            current_db_version = CInt(ds.Tables(0).Rows(0)(10).ToString)

            ' Every needed value has been copied out of ds before it is disposed.
            ds.Dispose()

            '現在のDBバージョンと必要なDBバージョンが異なる場合、バージョンアップ処理を行う
            check_db_version(current_db_version, need_db_version)

            '最新バージョンのチェック
            'オプション設定で無効になっていなければチェックを行う
            check_latest_version()

            sqlStr = "select is_password from option_table where id = 1"
            ' When the option says a password is in use, password_input is shown modally. This
            ' happens before main_form_inited is set, so column syncing is still off while it is
            ' open.
            If dbObj.is_use_password(sqlStr) Then
                Dim inp_frm As New password_input
                inp_frm.ShowDialog()
            End If

            ' Set only after every startup step has succeeded. If any step throws, this line is
            ' skipped and column moves on task_active are never copied to the other grids.
            main_form_inited = True

            ' Brings the main window to the front after the modal dialogs Load may have opened.
            Me.Activate()

        Catch ex As Exception
            MsgBox("シンプルなスケジュール帳の起動中にエラーが発生しました" & vbCrLf & "エラー内容：" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Handles both the toolbar button and the menu item for a new task. It fills the combo
    ''' suggestions, sets default values and shows Input_form modally. If a suggestion list is
    ''' empty, setting SelectedIndex 0 throws and the Catch reports it.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, 新規タスク作成ToolStripMenuItem.Click

        Try
            Dim inp_frm As New Input_form
            inp_frm.Owner = Me

            'オートコンプリート
            sqlStr = "select top 50 task_name from task_history_table order by task_made_day desc"
            ' Suggestions are the 50 most recent task names, the 50 most recent categories, every
            ' priority ordered by primary_value and the 50 most recent comments.
            sb.set_combo_box(sqlStr, inp_frm.input_name)

            sqlStr = "select top 50 cat_name from cat_table order by cat_made_day desc"
            sb.set_combo_box(sqlStr, inp_frm.input_category)

            sqlStr = "select primary_name from primary_table order by primary_value"
            sb.set_combo_box(sqlStr, inp_frm.input_primary)

            sqlStr = "select top 50 comment_value from comment_history_table order by comment_made_day desc"
            sb.set_combo_box(sqlStr, inp_frm.input_comment)

            'タスク追加画面にデフォルト値を設定
            inp_frm.input_start_day.Value = CDate(Format(Date.Now, "yyyy/MM/dd 00:00:01"))
            ' Formatting and parsing back with CDate drops the current time. The default span is
            ' today from 00:00:01 (set just above) to 23:59:59.
            inp_frm.input_end_day.Value = CDate(Format(Date.Now, "yyyy/MM/dd 23:59:59"))

            ' Index 0 is the first row each query returned: the newest category, and the priority
            ' with the lowest primary_value.
            inp_frm.input_category.SelectedIndex = 0
            inp_frm.input_primary.SelectedIndex = 0

            ' The dialog is shown modally with this form as its owner. This handler does not
            ' reload any grid after it closes.
            inp_frm.ShowDialog(Me)

        Catch ex As Exception
            MsgBox("タスク画面表示時にエラーが発生しました" & vbCrLf & "エラー内容：" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Application.Exit raises FormClosing on open forms, so main_form_FormClosing still saves the
    ''' window settings on this path.
    ''' </summary>
    Private Sub 終了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了ToolStripMenuItem.Click

        'アプリケーションを終了する
        Application.Exit()

    End Sub

    ''' <summary>
    ''' Reloads all four grids through dg_s and refreshes the clock label. It is used after deletes,
    ''' after finishing from the overdue grid and by the refresh menu item.
    ''' </summary>
    Sub refresh_datagrid()

        dg_s.refresh_active_grid(task_active)
        dg_s.refresh_over_grid(task_over)
        dg_s.refresh_finish_grid(task_finish)
        dg_s.refresh_search_grid(task_search)

        lb_now.Text = Format(Date.Now, "yyyy/MM/dd HH:mm")

    End Sub

    ''' <summary>
    ''' Drag-start state shared by the task_active and task_over mouse handlers. The box is centred
    ''' on the mouse-down point and has the size of SystemInformation.DragSize. It is
    ''' Rectangle.Empty when the press did not land on a row.
    ''' </summary>
    Dim dragBoxFromMouseDown As Rectangle
    Dim rowIndexFromMouseDown As Integer
    Dim rowIndexOfItemUnderMouseToDrop As Integer
    Dim listRowIndexSelect As New List(Of Integer)

    '現在進行中グリッドのマウスダウンイベント　押された行とドラッグ開始までの範囲を覚える
    Private Sub task_active_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' HitTest returns RowIndex -1 for headers and empty space, so no drag can start from
        ' those.
        Me.rowIndexFromMouseDown = CType(sender, DataGridView).HitTest(e.X, e.Y).RowIndex
        If (Me.rowIndexFromMouseDown <> -1) Then
            Dim dragSize As Size = SystemInformation.DragSize
            ' Integer division centres the box. With a 4x4 drag size and a press at (100,50), the
            ' box spans (98,48) to (102,52); the drag starts once the pointer leaves it.
            Me.dragBoxFromMouseDown = New Rectangle(New Point(e.X - dragSize.Width \ 2, e.Y - dragSize.Height \ 2), dragSize)
        Else
            Me.dragBoxFromMouseDown = Rectangle.Empty
        End If
    End Sub

    '期限切れグリッドのマウスダウンイベント
    Private Sub task_over_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Both grids write the same fields, so the last press on either grid decides the drag
        ' state.
        task_active_MouseDown(sender, e)
    End Sub

    '現在進行中グリッドのマウスムーブイベント
    Private Sub task_active_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles task_active.MouseMove
        ' A drag starts only while the left button is held.
        If ((e.Button And MouseButtons.Left) = MouseButtons.Left) Then

            ' The dragged row is passed as the payload, but task_finish_DragDrop ignores it and
            ' works from the grids' SelectedRows instead.
            If (Me.dragBoxFromMouseDown <> Rectangle.Empty) And _
               (Not Me.dragBoxFromMouseDown.Contains(e.X, e.Y)) Then
                ' コントロールをドラッグ アンド ドロップ操作で移動する
                task_active.DoDragDrop(task_active.Rows(Me.rowIndexFromMouseDown), DragDropEffects.Move)
            End If
        End If
    End Sub

    '期限切れグリッドのマウスムーブイベント
    Private Sub task_over_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles task_over.MouseMove

        ' Uses rowIndexFromMouseDown, which task_over_MouseDown set through the shared task_active
        ' handler.
        If ((e.Button And MouseButtons.Left) = MouseButtons.Left) Then

            If (Me.dragBoxFromMouseDown <> Rectangle.Empty) And _
               (Not Me.dragBoxFromMouseDown.Contains(e.X, e.Y)) Then
                ' コントロールをドラッグ アンド ドロップ操作で移動する
                task_over.DoDragDrop(task_over.Rows(Me.rowIndexFromMouseDown), DragDropEffects.Move)
            End If
        End If

    End Sub

    '完了済みグリッドの上をドラッグされているときに発生するイベント
    Private Sub task_finish_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles task_finish.DragOver

        ' Any drag over the finished grid is accepted as a Move, whatever the payload.
        e.Effect = DragDropEffects.Move

    End Sub

    '完了済みグリッドにドロップされたときに発生するイベント
    Private Sub task_finish_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles task_finish.DragDrop

        ' The source grid is decided by which grid has a selection, with task_active checked
        ' first. Because task_finish_MouseDown clears both of those selections, a click on the
        ' finished grid cannot leave a stale selection that decides the source. The code assumes
        ' task_over has a selected row whenever task_active has none.
        If (task_active.SelectedRows.Count > 0) Then
            selected_task_id = CInt(task_active.SelectedRows(0).Cells(6).Value)
        Else
            selected_task_id = CInt(task_over.SelectedRows(0).Cells(6).Value)
        End If
        ' Only the first selected row is changed. Then the source grid, chosen by the same
        ' selection test, is reloaded, and the finished grid after it.
        dbObj.change_to_finish(selected_task_id)
        If (task_active.SelectedRows.Count > 0) Then
            dg_s.refresh_active_grid(task_active)
        Else
            dg_s.refresh_over_grid(task_over)
        End If
        dg_s.refresh_finish_grid(task_finish)

        '変更したタスクを選択＆そのセルを頭にする
        For i = 0 To task_finish.Rows.Count - 1
            ' After the reload, the loop finds the moved task by id, selects it and scrolls it to
            ' the top. It stops at the first match; if no row matches, nothing is selected.
            If (CInt(task_finish.Rows(i).Cells(6).Value) = selected_task_id) Then
                task_finish.Rows(i).Selected = True
                task_finish.FirstDisplayedScrollingRowIndex = i
                Exit For
            End If
        Next

    End Sub

    Private Sub 完了済みToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 完了済みToolStripMenuItem.Click

        ' The menu acts only when task_active has a selection. Because of this outer test, the
        ' inner test always takes the task_active branch.
        If (task_active.SelectedRows.Count > 0) Then

            If (task_active.SelectedRows.Count > 0) Then
                selected_task_id = CInt(task_active.SelectedRows(0).Cells(6).Value)
            Else
                selected_task_id = CInt(task_over.SelectedRows(0).Cells(6).Value)
            End If
            ' Only SelectedRows(0) is marked finished.
            dbObj.change_to_finish(selected_task_id)

            If (task_active.SelectedRows.Count > 0) Then
                dg_s.refresh_active_grid(task_active)
            Else
                dg_s.refresh_over_grid(task_over)
            End If
            dg_s.refresh_finish_grid(task_finish)

            For i = 0 To task_finish.Rows.Count - 1
                If (CInt(task_finish.Rows(i).Cells(6).Value) = selected_task_id) Then
                    task_finish.Rows(i).Selected = True
                    task_finish.FirstDisplayedScrollingRowIndex = i
                    Exit For
                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' The enabled state is recomputed every time the menu opens, so it follows the current
    ''' selection.
    ''' </summary>
    Private Sub task_active_context_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles task_active_context.Opening

        'タスクが存在しないまたグリッドを選択していない場合、コンテキストメニューが表示されないようにする
        If (task_active.SelectedRows.Count = 0) Then
            task_active_context.Enabled = False
        Else
            task_active_context.Enabled = True
        End If

    End Sub

    Private Sub 削除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 削除ToolStripMenuItem.Click

        'コンテキストメニュー経由の削除
        Dim msgAns As MsgBoxResult
        ' The prompt shows how many rows are selected.
        msgAns = MsgBox(task_active.SelectedRows.Count & "件のタスクを削除します。よろしいですか？", MsgBoxStyle.OkCancel)
        If (msgAns = MsgBoxResult.Ok) Then
            ' The statement is built from the hidden task_id in cell 6 of SelectedRows(0). After
            ' it runs, all four grids are reloaded.
            sqlStr = "delete from task_table where task_id = " & CStr(task_active.SelectedRows(0).Cells(6).Value)
            dbObj.execSql(sqlStr)
            refresh_datagrid()
        End If

    End Sub

    ''' <summary>
    ''' Opens edit_form for the first selected row of task_active, with the same four suggestion
    ''' lists as the new-task form. The priority list here has no order by clause.
    ''' </summary>
    Private Sub 編集ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 編集ToolStripMenuItem.Click

        '編集ボタンを押した時の処理  ※現在進行中グリッドを表示中
        Dim input As New edit_form
        input.Owner = Me

        'オートコンプリート
        sqlStr = "select top 50 task_name from task_history_table order by task_made_day desc"
        sb.set_combo_box(sqlStr, input.input_name)

        sqlStr = "select top 50 cat_name from cat_table order by cat_made_day desc"
        sb.set_combo_box(sqlStr, input.input_category)

        sqlStr = "select primary_name from primary_table"
        sb.set_combo_box(sqlStr, input.input_primary)

        sqlStr = "select top 50 comment_value from comment_history_table order by comment_made_day desc"
        sb.set_combo_box(sqlStr, input.input_comment)

        'スケジュール編集画面の値を設定
        input.input_name.Text = Convert.ToString(task_active.SelectedRows(0).Cells(0).Value)
        input.input_comment.Text = Convert.ToString(task_active.SelectedRows(0).Cells(5).Value)
        input.input_start_day.Value = CDate(task_active.SelectedRows(0).Cells(2).Value)
        input.input_end_day.Value = CDate(task_active.SelectedRows(0).Cells(3).Value)

        ' Each mismatch resets the index to 0 and the first match stops the loop, so the result is
        ' the matching index or 0. For example, with items [A,B,C] and cell "C", the index goes 0,
        ' 0, then 2. Since the list holds only the 50 newest categories, an older category falls
        ' back to index 0. If the list is empty, the index is left unset.
        For i = 0 To input.input_category.Items.Count - 1
            If (Not input.input_category.Items(i).ToString = task_active.SelectedRows(0).Cells(1).Value.ToString) Then
                input.input_category.SelectedIndex = 0
            Else
                input.input_category.SelectedIndex = i
                Exit For
            End If
        Next

        ' Same matching rule, applied to the priority name in cell 4.
        For j = 0 To input.input_primary.Items.Count - 1
            If (Not input.input_primary.Items(j).ToString = task_active.SelectedRows(0).Cells(4).Value.ToString) Then
                input.input_primary.SelectedIndex = 0
            Else
                input.input_primary.SelectedIndex = j
                Exit For
            End If
        Next

        ' The status is set to in progress. target_id passes the row's task_id to edit_form as a
        ' string.
        input.task_status_go.Checked = True
        input.target_id = task_active.SelectedRows(0).Cells(6).Value.ToString

        ' No grid is reloaded here after the dialog closes.
        input.ShowDialog(Me)

    End Sub

    ''' <summary>
    ''' Overdue-grid delete. As in the task_active version, the prompt counts every selected row and
    ''' the statement uses the id of SelectedRows(0).
    ''' </summary>
    Private Sub 削除ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 削除ToolStripMenuItem1.Click

        '期限切れグリッドのコンテキストメニュー「削除」を選択した時の処理
        Dim msgAns As MsgBoxResult

        msgAns = MsgBox(task_over.SelectedRows.Count & "件のタスクを削除します。よろしいですか？", MsgBoxStyle.OkCancel)
        If (msgAns = MsgBoxResult.Ok) Then

            sqlStr = "delete from task_table where task_id = " & task_over.SelectedRows(0).Cells(6).Value.ToString
            dbObj.execSql(sqlStr)

            refresh_datagrid()

        End If

    End Sub

    ''' <summary>
    ''' The overdue-grid finish acts on SelectedRows(0). It reloads all four grids through
    ''' refresh_datagrid, unlike the drag path, which reloads two.
    ''' </summary>
    Private Sub 完了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 完了ToolStripMenuItem.Click

        'コンテキストメニュー「完了」を選択した時の処理
        If (task_over.SelectedRows.Count > 0) Then

            selected_task_id = CInt(task_over.SelectedRows(0).Cells(6).Value)
            dbObj.change_to_finish(selected_task_id)
            refresh_datagrid()

            ' Finds the finished task by id and brings it into view, the same way the drop handler
            ' does.
            For i = 0 To task_finish.Rows.Count - 1
                If (CInt(task_finish.Rows(i).Cells(6).Value) = selected_task_id) Then
                    task_finish.Rows(i).Selected = True
                    task_finish.FirstDisplayedScrollingRowIndex = i
                    Exit For
                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' Same as the task_active edit handler, but it reads the task_over row with .ToString. That
    ''' call throws if a cell's Value is Nothing.
    ''' </summary>
    Private Sub 編集ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 編集ToolStripMenuItem1.Click

        '期限切れグリッドのコンテキストメニュー「編集」を選択した時の処理
        Dim input As New edit_form
        input.Owner = Me

        'オートコンプリート
        sqlStr = "select top 50 task_name from task_history_table order by task_made_day desc"
        sb.set_combo_box(sqlStr, input.input_name)

        sqlStr = "select top 50 cat_name from cat_table order by cat_made_day desc"
        sb.set_combo_box(sqlStr, input.input_category)

        sqlStr = "select primary_name from primary_table"
        sb.set_combo_box(sqlStr, input.input_primary)

        sqlStr = "select top 50 comment_value from comment_history_table order by comment_made_day desc"
        sb.set_combo_box(sqlStr, input.input_comment)

        input.input_name.Text = task_over.SelectedRows(0).Cells(0).Value.ToString
        input.input_comment.Text = task_over.SelectedRows(0).Cells(5).Value.ToString
        input.input_start_day.Value = CDate(task_over.SelectedRows(0).Cells(2).Value)
        input.input_end_day.Value = CDate(task_over.SelectedRows(0).Cells(3).Value)

        For i = 0 To input.input_category.Items.Count - 1
            If (Not input.input_category.Items(i).ToString = task_over.SelectedRows(0).Cells(1).Value.ToString) Then
                input.input_category.SelectedIndex = 0
            Else
                input.input_category.SelectedIndex = i
                Exit For
            End If
        Next

        For j = 0 To input.input_primary.Items.Count - 1
            If (Not input.input_primary.Items(j).ToString = task_over.SelectedRows(0).Cells(4).Value.ToString) Then
                input.input_primary.SelectedIndex = 0
            Else
                input.input_primary.SelectedIndex = j
                Exit For
            End If
        Next

        input.task_status_go.Checked = True
        input.target_id = task_over.SelectedRows(0).Cells(6).Value.ToString

        input.ShowDialog(Me)

    End Sub

    ''' <summary>
    ''' Unlike the other two delete handlers, this one loops over every selected row of task_finish
    ''' and issues one delete per row.
    ''' </summary>
    Private Sub 削除ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 削除ToolStripMenuItem2.Click

        '完了済みグリッドのコンテキストメニュー「削除」を選択した時の処理
        Dim msgAns As MsgBoxResult

        msgAns = MsgBox(task_finish.SelectedRows.Count & "件のタスクを削除します。よろしいですか？", MsgBoxStyle.OkCancel)
        If (msgAns = MsgBoxResult.Ok) Then

            For i = 0 To task_finish.SelectedRows.Count - 1
                sqlStr = "delete from task_table where task_id = " & task_finish.SelectedRows(i).Cells(6).Value.ToString
                dbObj.execSql(sqlStr)
            Next

            ' Reloads all grids once, after every delete has run.
            refresh_datagrid()

        End If

    End Sub

    ''' <summary>
    ''' Finished-grid edit. It prefills edit_form the same way and sets the status to finished.
    ''' </summary>
    Private Sub 編集ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 編集ToolStripMenuItem2.Click

        '完了済みグリッドのコンテキストメニュー「編集」を選択した時の処理
        Dim input As New edit_form
        input.Owner = Me

        'オートコンプリート
        sqlStr = "select top 50 task_name from task_history_table order by task_made_day desc"
        sb.set_combo_box(sqlStr, input.input_name)

        sqlStr = "select top 50 cat_name from cat_table order by cat_made_day desc"
        sb.set_combo_box(sqlStr, input.input_category)

        sqlStr = "select primary_name from primary_table"
        sb.set_combo_box(sqlStr, input.input_primary)

        sqlStr = "select top 50 comment_value from comment_history_table order by comment_made_day desc"
        sb.set_combo_box(sqlStr, input.input_comment)

        input.input_name.Text = task_finish.SelectedRows(0).Cells(0).Value.ToString
        input.input_comment.Text = task_finish.SelectedRows(0).Cells(5).Value.ToString
        input.input_start_day.Value = CDate(task_finish.SelectedRows(0).Cells(2).Value)
        input.input_end_day.Value = CDate(task_finish.SelectedRows(0).Cells(3).Value)

        For i = 0 To input.input_category.Items.Count - 1
            If (Not input.input_category.Items(i).ToString = task_finish.SelectedRows(0).Cells(1).Value.ToString) Then
                input.input_category.SelectedIndex = 0
            Else
                input.input_category.SelectedIndex = i
                Exit For
            End If
        Next

        For j = 0 To input.input_primary.Items.Count - 1
            If (Not input.input_primary.Items(j).ToString = task_finish.SelectedRows(0).Cells(4).Value.ToString) Then
                input.input_primary.SelectedIndex = 0
            Else
                input.input_primary.SelectedIndex = j
                Exit For
            End If
        Next

        input.task_status_finish.Checked = True
        input.target_id = task_finish.SelectedRows(0).Cells(6).Value.ToString
        input.ShowDialog(Me)

    End Sub

    ''' <summary>
    ''' Recomputed every time the menu opens. With more than one row selected, the first item is
    ''' disabled and the rest stay usable. The delete handler for this grid handles many rows; the
    ''' edit handler reads SelectedRows(0).
    ''' </summary>
    Private Sub task_finish_context_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles task_finish_context.Opening

        '完了済みタスクのコンテキストメニューの制御

        'グリッド上で右クリックしていない場合
        If (task_finish.SelectedRows.Count = 0) Then
            task_finish_context.Enabled = False
            'タスクを複数選択している場合
        ElseIf (task_finish.SelectedRows.Count > 1) Then
            task_finish_context.Enabled = True
            task_finish_context.Items(0).Enabled = False
        Else    '通常の場合
            task_finish_context.Enabled = True
            task_finish_context.Items(0).Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Same rule as the task_active menu: the whole menu is disabled when no row is selected.
    ''' </summary>
    Private Sub task_over_context_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles task_over_context.Opening

        'タスクが存在しないかグリッドを選択していない場合、コンテキストメニューが表示されないようにする
        If (task_over.SelectedRows.Count = 0) Then
            task_over_context.Enabled = False
        Else
            task_over_context.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' search_task_bt_Click reads search_cat only while this box is checked.
    ''' </summary>
    Private Sub search_ch_cat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles search_ch_cat.CheckedChanged

        If (search_ch_cat.Checked) Then
            search_cat.Enabled = True
        Else
            search_cat.Enabled = False
        End If

    End Sub

    Private Sub search_ch_range_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles search_ch_range.CheckedChanged

        '「期間」にチェックを入れると、付随する日付コントロールの使用活性状態を切り替える
        If (search_ch_range.Checked) Then
            search_start_day.Enabled = True
            search_end_day.Enabled = True
        Else
            search_start_day.Enabled = False
            search_end_day.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Builds the search SQL in three parts. A status condition comes from the radio buttons, then
    ''' optional category and range filters are joined with " and ", then an order by clause. The
    ''' grid is filled and the SQL is kept for later reruns.
    ''' </summary>
    Private Sub search_task_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles search_task_bt.Click

        '検索ボタンを押した時の処理

        Dim cat As String
        Dim dt_start, dt_end As Date

        Dim today_str As String
        ' Minutes and seconds are zeroed. At 14:37, "now" is 14:00:00, so a task ending at 14:10
        ' still counts as in progress in this search until 15:00.
        today_str = Format(DateTime.Now, "yyyy/MM/dd HH:00:00")

        sqlStr = "select task_name,task_cat,task_start_day,task_end_day,task_primary,task_comment,task_id,task_is_active from task_table where "

        If (search_rd_active.Checked) Then      '進行中  
            ' #...# is the Access date literal form. In progress means still active and ending at
            ' or after the truncated time; overdue means still active and ending before it.
            sqlStr = sqlStr & "task_is_active = true and task_end_day >= #" & today_str & "#"
        ElseIf (search_rd_over.Checked) Then    '期限切れ
            sqlStr = sqlStr & "task_is_active = true and task_end_day < #" & today_str & "#"
        ElseIf (search_rd_finished.Checked) Then '完了済み
            sqlStr = sqlStr & "task_is_active = false "
        Else                                    '全部
            ' With no status chosen, a condition is still needed after "where" so that the " and
            ' ..." filters below form valid SQL.
            sqlStr = sqlStr & "task_id <> 0"
        End If

        If (search_ch_cat.Checked And search_ch_range.Checked) Then        'カテゴリ＆期間

            ' Doubling single quotes keeps a category such as O'Neil inside the string literal. An
            ' item must be selected, or SelectedItem.ToString throws.
            cat = search_cat.SelectedItem.ToString.Replace("'", "''")
            ' As in the range-only branch below, the range runs from 00:00:01 on the first day to
            ' 23:59:59 on the last.
            dt_start = CDate(Format(search_start_day.Value, "yyyy/MM/dd 00:00:01"))
            dt_end = CDate(Format(search_end_day.Value, "yyyy/MM/dd 23:59:59"))

            ' A task matches only if it lies wholly inside the range. With a range from day 1 to
            ' day 3, a task running from day 2 to day 5 is excluded because its end falls after
            ' 23:59:59 on day 3.
            sqlStr = sqlStr & " and tasK_cat = '" & cat & "' and task_start_day >= #" & dt_start & "# and task_end_day <= #" & dt_end & "# "

        ElseIf (search_ch_cat.Checked) Then                          'カテゴリのみ

            cat = search_cat.SelectedItem.ToString.Replace("'", "''")
            sqlStr = sqlStr & " and tasK_cat = '" & cat & "' "

        ElseIf (search_ch_range.Checked) Then                        '期間のみ
            dt_start = CDate(Format(search_start_day.Value, "yyyy/MM/dd 00:00:01"))
            dt_end = CDate(Format(search_end_day.Value, "yyyy/MM/dd 23:59:59"))

            ' Same range rule as above, without the category filter.
            sqlStr = sqlStr & " and task_start_day >= #" & dt_start & "# and task_end_day <= #" & dt_end & "# "

        End If

        sqlStr = sqlStr & " order by task_start_day,task_end_day"

        ' Fills task_search before the SQL is saved, so before_search_sql_str holds a query that
        ' has already run once.
        dc.setDatagrid(sqlStr, task_search)
        before_search_sql_str = sqlStr

        ' The group caption shows the result count, for example "検索結果 (12件)".
        search_grid_group.Text = "検索結果 (" & task_search.Rows.Count & "件)"

        ' No row is preselected, so the context menu opens disabled until the user picks a row.
        task_search.ClearSelection()

        ' Colours are reapplied because setDatagrid replaces the grid's rows.
        dd.set_search_grid_color(task_search)

    End Sub

    ''' <summary>
    ''' Styles one of the three main grids. Column 6 (task_id) is hidden but still read through
    ''' Cells(6). Headers and cells get their alignment and Japanese captions.
    ''' </summary>
    Sub set_dg_design(ByVal target_grid As DataGridView)

        target_grid.Columns(6).Visible = False

        target_grid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        target_grid.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        target_grid.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        target_grid.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        target_grid.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        target_grid.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        target_grid.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        target_grid.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        target_grid.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        target_grid.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        target_grid.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        target_grid.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        target_grid.Columns(0).HeaderText = "タスク名"
        target_grid.Columns(1).HeaderText = "カテゴリ"
        target_grid.Columns(2).HeaderText = "開始日"
        target_grid.Columns(3).HeaderText = "終了日"
        target_grid.Columns(4).HeaderText = "重要度"
        target_grid.Columns(5).HeaderText = "備考"

        ' In Fill mode, spare width is shared 10:4:1:1:1:10 across columns 0 to 5, within the
        ' minimum widths. Name and comment each get 10/27 of it.
        target_grid.Columns(0).FillWeight = 10
        target_grid.Columns(1).MinimumWidth = 100
        target_grid.Columns(1).FillWeight = 4
        target_grid.Columns(2).MinimumWidth = 100
        target_grid.Columns(2).FillWeight = 1
        target_grid.Columns(3).MinimumWidth = 100
        target_grid.Columns(3).FillWeight = 1
        target_grid.Columns(4).MinimumWidth = 80
        target_grid.Columns(4).FillWeight = 1
        target_grid.Columns(5).FillWeight = 10

    End Sub

    ''' <summary>
    ''' The search-grid version of set_dg_design. It also hides column 7, task_is_active, which the
    ''' search edit handler reads to choose the status.
    ''' </summary>
    Sub set_dg_search_design(ByVal target_grid As DataGridView)

        target_grid.Columns(6).Visible = False
        target_grid.Columns(7).Visible = False

        target_grid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        target_grid.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        target_grid.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        target_grid.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        target_grid.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        target_grid.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        target_grid.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        target_grid.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        target_grid.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        target_grid.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        target_grid.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        target_grid.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        target_grid.Columns(0).HeaderText = "タスク名"
        target_grid.Columns(1).HeaderText = "カテゴリ"
        target_grid.Columns(2).HeaderText = "開始日"
        target_grid.Columns(3).HeaderText = "終了日"
        target_grid.Columns(4).HeaderText = "重要度"
        target_grid.Columns(5).HeaderText = "備考"

        target_grid.Columns(0).FillWeight = 10
        target_grid.Columns(1).MinimumWidth = 100
        target_grid.Columns(1).FillWeight = 4
        target_grid.Columns(2).MinimumWidth = 100
        target_grid.Columns(2).FillWeight = 1
        target_grid.Columns(3).MinimumWidth = 100
        target_grid.Columns(3).FillWeight = 1
        target_grid.Columns(4).MinimumWidth = 80
        target_grid.Columns(4).FillWeight = 1
        target_grid.Columns(5).FillWeight = 10

    End Sub

    ''' <summary>
    ''' Deletes every selected search row. It then reruns the saved search and recounts the results.
    ''' </summary>
    Private Sub 削除ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 削除ToolStripMenuItem3.Click

        'コンテキストメニューの「削除」を選択した時の処理
        Dim msgAns As MsgBoxResult
        msgAns = MsgBox(task_search.SelectedRows.Count & "件のタスクを削除します。よろしいですか？", MsgBoxStyle.OkCancel)

        If (msgAns = MsgBoxResult.Ok) Then
            Dim del_sql As String
            For i = 0 To task_search.SelectedRows.Count - 1
                del_sql = "delete from task_table where task_id = " & task_search.SelectedRows(i).Cells(6).Value.ToString
                dbObj.execSql(del_sql)
            Next

            dc.setDatagrid(before_search_sql_str, task_search)

            search_grid_group.Text = "検索結果 (" & task_search.Rows.Count & "件)"
            task_search.ClearSelection()

        End If

        ' These reloads sit outside the If, so they also run when the prompt is cancelled.
        dg_s.refresh_active_grid(task_active)
        dg_s.refresh_over_grid(task_over)
        dg_s.refresh_finish_grid(task_finish)
        dd.set_search_grid_color(task_search)

    End Sub

    ''' <summary>
    ''' Search-grid edit. It uses a local SQL variable rather than sqlStr, and once the modal dialog
    ''' closes it reruns the saved search and reloads the other grids so any edit shows at once.
    ''' </summary>
    Private Sub 編集ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 編集ToolStripMenuItem3.Click

        Dim input As New edit_form
        input.Owner = Me

        'オートコンプリート
        Dim edit_tmp_sql As String
        edit_tmp_sql = "select top 50 task_name from task_history_table order by task_made_day desc"
        sb.set_combo_box(edit_tmp_sql, input.input_name)

        edit_tmp_sql = "select top 50 cat_name from cat_table order by cat_made_day desc"
        sb.set_combo_box(edit_tmp_sql, input.input_category)

        edit_tmp_sql = "select primary_name from primary_table"
        sb.set_combo_box(edit_tmp_sql, input.input_primary)

        edit_tmp_sql = "select top 50 comment_value from comment_history_table order by comment_made_day desc"
        sb.set_combo_box(edit_tmp_sql, input.input_comment)

        input.input_name.Text = task_search.SelectedRows(0).Cells(0).Value.ToString
        input.input_comment.Text = task_search.SelectedRows(0).Cells(5).Value.ToString
        input.input_start_day.Value = CDate(task_search.SelectedRows(0).Cells(2).Value)
        input.input_end_day.Value = CDate(task_search.SelectedRows(0).Cells(3).Value)

        Dim i, j As Integer

        For i = 0 To input.input_category.Items.Count - 1
            If (Not input.input_category.Items(i).ToString = task_search.SelectedRows(0).Cells(1).Value.ToString) Then
                input.input_category.SelectedIndex = 0
            Else
                input.input_category.SelectedIndex = i
                Exit For
            End If
        Next

        For j = 0 To input.input_primary.Items.Count - 1
            If (Not input.input_primary.Items(j).ToString = task_search.SelectedRows(0).Cells(4).Value.ToString) Then
                input.input_primary.SelectedIndex = 0
            Else
                input.input_primary.SelectedIndex = j
                Exit For
            End If
        Next

        input.task_status_finish.Checked = True
        input.target_id = task_search.SelectedRows(0).Cells(6).Value.ToString

        ' The status follows hidden column 7. True selects in progress and False selects finished,
        ' overriding the earlier setting.
        If (CBool(task_search.SelectedRows(0).Cells(7).Value)) Then
            input.task_status_go.Checked = True
        Else
            input.task_status_finish.Checked = True
        End If

        input.ShowDialog(Me)

        ' The dialog is modal, so this rerun happens only after it closes.
        dc.setDatagrid(before_search_sql_str, task_search)

        search_grid_group.Text = "検索結果 (" & task_search.Rows.Count & "件)"
        task_search.ClearSelection()

        dg_s.refresh_active_grid(task_active)
        dg_s.refresh_over_grid(task_over)
        dg_s.refresh_finish_grid(task_finish)

        dd.set_search_grid_color(task_search)

    End Sub

    ''' <summary>
    ''' Same rule as the finished-grid menu: nothing works with no selection, and the first item is
    ''' disabled when several rows are selected.
    ''' </summary>
    Private Sub task_search_context_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles task_search_context.Opening

        'タスクが存在しないかかグリッドを選択していない場合、コンテキストメニューが表示されないようにする
        If (task_search.SelectedRows.Count = 0) Then
            task_search_context.Enabled = False
        ElseIf (task_search.SelectedRows.Count > 1) Then
            task_search_context.Enabled = True
            task_search_context.Items(0).Enabled = False
        Else
            task_search_context.Enabled = True
            task_search_context.Items(0).Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Saves the window size, position and column order to option_table row 1. Only task_active's
    ''' order is stored; its column moves are copied to the other grids once main_form_inited is
    ''' set.
    ''' </summary>
    Private Sub main_form_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        '現在の画面サイズ、座標、グリッドのカラム表示順序をオプションテーブルに格納する

        If (Me.WindowState = FormWindowState.Maximized) Or (Me.WindowState = FormWindowState.Minimized) Then     '最大化の場合、設定ファイルに書き込む値は最大化する前の値
            ' A maximized or minimized window stores a fixed 483x851 size and position 0,0. On the
            ' next load, an X of 0 leaves the default placement in effect.
            sqlStr = "update option_table set end_size_height = " & 483 & ",end_size_width = " & 851 & ",end_position_x = " & 0 & ",end_position_y = " & 0 & ",col_active_0 = " & task_active.Columns(0).DisplayIndex & _
                     ",col_active_1 = " & task_active.Columns(1).DisplayIndex & ",col_active_2 = " & task_active.Columns(2).DisplayIndex & ",col_active_3 = " & task_active.Columns(3).DisplayIndex & _
                     ",col_active_4 = " & task_active.Columns(4).DisplayIndex & ",col_active_5 = " & task_active.Columns(5).DisplayIndex & " where id = 1"
        Else        '通常のウインドウ
            sqlStr = "update option_table set end_size_height = " & Me.Height & ",end_size_width = " & Me.Width & ",end_position_x = " & Me.Location.X & ",end_position_y = " & Me.Location.Y & ",col_active_0 = " & task_active.Columns(0).DisplayIndex & _
                     ",col_active_1 = " & task_active.Columns(1).DisplayIndex & ",col_active_2 = " & task_active.Columns(2).DisplayIndex & ",col_active_3 = " & task_active.Columns(3).DisplayIndex & _
                     ",col_active_4 = " & task_active.Columns(4).DisplayIndex & ",col_active_5 = " & task_active.Columns(5).DisplayIndex & " where id = 1"
        End If

        '格納処理を行う
        dbObj.execSql(sqlStr)


    End Sub

    Private Sub バージョン情報ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョン情報ToolStripMenuItem.Click

        Dim ver_inf As New version_form
        ver_inf.ShowDialog()

    End Sub

    ''' <summary>
    ''' Copies the database file from ./data, resolved against the current working directory, to a
    ''' path the user picks.
    ''' </summary>
    Private Sub バックアップToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バックアップToolStripMenuItem.Click

        '現在のデータベースバックアップする
        Dim bk_dir As String
        ' GetFullPath turns the relative path into an absolute one under the current directory.
        bk_dir = System.IO.Path.GetFullPath("./data/")

        'ダイアログ
        Dim sd As New SaveFileDialog()

        sd.Title = "データのバックアップ"
        '最初のフォルダを指定する
        sd.InitialDirectory =
            System.Environment.GetFolderPath(
                System.Environment.SpecialFolder.Personal)
        '既定のファイル名
        sd.FileName = "schedule.mdb"
        'ファイルの種類
        sd.Filter = "ACCESS データベース|*.mdb|すべてのファイル|*.*"
        'フィルタ
        sd.FilterIndex = 2
        'ダイアログボックスを閉じる前に現在のディレクトリを復元する
        sd.RestoreDirectory = True
        'ヘルプボタンを表示する
        sd.ShowHelp = True
        '存在しないファイル名が指定された時、ファイルを作成するかの設定
        sd.CreatePrompt = False

        'ダイアログを表示する
        If (sd.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then


            Dim original_file, backup_file As String

            original_file = bk_dir & "schedule.mdb"
            backup_file = sd.FileName
            ' Copies only when the dialog returns OK. Cancelling does nothing.
            FileCopy(original_file, backup_file)

        End If
        ' Runs whether or not a copy was made.
        sd.Dispose()

    End Sub

    '環境設定テーブルより、各グリッドのカラムの表示順を取得し、各グリッドに設定する
    Sub set_col_order(ByVal target_grid As DataGridView, ByVal target_ds As DataSet)
        ' Fields 4 to 9 of the option_table query set the display positions of columns 0 to 5.
        ' Hidden column 6 keeps its place.
        target_grid.Columns(0).DisplayIndex = CInt(target_ds.Tables(0).Rows(0)(4))
        target_grid.Columns(1).DisplayIndex = CInt(target_ds.Tables(0).Rows(0)(5))
        target_grid.Columns(2).DisplayIndex = CInt(target_ds.Tables(0).Rows(0)(6))
        target_grid.Columns(3).DisplayIndex = CInt(target_ds.Tables(0).Rows(0)(7))
        target_grid.Columns(4).DisplayIndex = CInt(target_ds.Tables(0).Rows(0)(8))
        target_grid.Columns(5).DisplayIndex = CInt(target_ds.Tables(0).Rows(0)(9))
    End Sub

    ''' <summary>
    ''' The timer reloads only the three main grids and the clock. Search results stay as they are
    ''' until the next search or search-grid action.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        '一定の間隔で現在進行中、期限切れグリッドを再読込する

        dg_s.refresh_active_grid(task_active)
        ' The overdue grid is reloaded on each tick, along with the other two main grids.
        dg_s.refresh_over_grid(task_over)
        dg_s.refresh_finish_grid(task_finish)

        lb_now.Text = Format(Date.Now, "yyyy/MM/dd HH:mm")

    End Sub

    ''' <summary>
    ''' Binds the category list, newest first, to the options form's grid and shows it modally. The
    ''' main grids are not reloaded afterwards.
    ''' </summary>
    Private Sub オプションToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles オプションToolStripMenuItem.Click

        Try

            Dim opt_frm As New option_fom

            sqlStr = "select cat_name,cat_made_day,cat_id from cat_table order by cat_made_day desc"
            ds = dbObj.set_dataset(sqlStr)

            ' The grid shows ds.Tables(0) directly; this reassigns the form-level ds field.
            opt_frm.cat_grid.DataSource = ds.Tables(0)

            opt_frm.ShowDialog()

        Catch ex As Exception
            MsgBox("オプション画面表示時にエラーが発生しました" & vbCrLf & "エラー内容：" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Sorting moves rows, so colours are reapplied after each user sort.
    ''' </summary>
    Private Sub task_active_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles task_active.Sorted

        dd.set_active_grid_color(task_active)

    End Sub

    Private Sub task_search_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles task_search.Sorted

        dd.set_search_grid_color(task_search)

    End Sub

    Private Sub task_over_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles task_over.Sorted

        dd.set_over_grid_color(task_over)

    End Sub

    Private Sub 一覧を更新ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 一覧を更新ToolStripMenuItem.Click

        refresh_datagrid()

    End Sub

    ''' <summary>
    ''' Runs after the form is first shown and repeats the styling Load already applied.
    ''' </summary>
    Private Sub main_form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        '今までは表示前にデータグリッドの設定を行っていたが、グリッド表示時に自動的にスクロールバー部分も表示されるので
        'フォームを起動し、表示されてから匹から読み込ませる

        set_dg_design(task_active)
        set_dg_design(task_over)
        set_dg_design(task_finish)
        set_dg_search_design(task_search)

    End Sub

    ''' <summary>
    ''' Marks the selected search rows finished. It asks for confirmation only when more than one
    ''' row is selected. With no selection the loop does nothing, but the search is still rerun and
    ''' the grids are still reloaded.
    ''' </summary>
    Private Sub 完了ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 完了ToolStripMenuItem1.Click

        Dim i As Integer

        ' A single selected row is finished without a prompt.
        If (task_search.SelectedRows.Count > 1) Then

            Dim msgAns As MsgBoxResult
            msgAns = MsgBox(task_search.SelectedRows.Count & "件のタスクを完了済みにします。よろしいですか？", MsgBoxStyle.OkCancel)

            If (msgAns = MsgBoxResult.Ok) Then

                For i = 0 To task_search.SelectedRows.Count - 1

                    selected_task_id = CInt(task_search.SelectedRows(i).Cells(6).Value)
                    dbObj.change_to_finish(selected_task_id)

                Next

            End If

        Else

            For i = 0 To task_search.SelectedRows.Count - 1

                selected_task_id = CInt(task_search.SelectedRows(i).Cells(6).Value)
                dbObj.change_to_finish(selected_task_id)

            Next


        End If

        ' Reruns the saved search so that finished rows show their new status.
        dc.setDatagrid(before_search_sql_str, task_search)

        search_grid_group.Text = "検索結果 (" & task_search.Rows.Count & "件)"
        task_search.ClearSelection()

        dg_s.refresh_active_grid(task_active)
        dg_s.refresh_over_grid(task_over)
        dg_s.refresh_finish_grid(task_finish)

        dd.set_search_grid_color(task_search)


    End Sub

    ''' <summary>
    ''' Clicking the finished grid clears the other two selections. task_finish_DragDrop picks its
    ''' source grid by which one still has a selection.
    ''' </summary>
    Private Sub task_finish_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles task_finish.MouseDown

        'クリックされたときに現在・期限切れグリッドの選択を解除する
        task_active.ClearSelection()
        task_over.ClearSelection()
    End Sub

    ''' <summary>
    ''' Upgrades the schema when the stored level differs from the one this code needs. Only a
    ''' stored level of 1 is handled; any other mismatch leaves the database as it is.
    ''' current_db_version is not updated here after an upgrade.
    ''' </summary>
    Private Sub check_db_version(ByVal current_db As Integer, ByVal need_db As Integer)
        '与えられたバージョンが現在のバージョンと異なれば更新する
        'ただし与える引数で現在のバージョンは複数与えることが可能
        '(現在のバージョン1・2両方をバージョン3にする、など)

        If (current_db <> need_db) Then
            ' The upgrade drops and rebuilds primary_table, seeds three priorities, adds two
            ' option columns, and finally records level 2.
            If (current_db = 1) Then
                'プログラムのバージョン2からは3色のリプライオリティの色を表す項目を追加する
                'そのため、それらのアップグレードのための処理

                'プライオリティの色を設定(確定した上でその後アップグレード)
                'primary_tableの中身を削除
                'それでプライオリティの色を設定する前提で中身を再構成する

                sqlStr = "drop table primary_table"
                dbObj.execSql(sqlStr)

                ' counter is the Access auto-number type. primary_value sets the order of the
                ' priority combo in the new-task form.
                sqlStr = "create table primary_table(primary_id counter primary key,primary_value integer,primary_name VARCHAR(50),primary_color VARCHAR(50))"
                dbObj.execSql(sqlStr)

                ' The three seeded priorities get primary_value 0, 1 and 2, so 標準 appears first in
                ' ordered lists.
                sqlStr = "insert into primary_table(primary_name,primary_value,primary_color)values('標準',0,'-16777216')"
                dbObj.execSql(sqlStr)
                sqlStr = "insert into primary_table(primary_name,primary_value,primary_color)values('重要',1,'-16777216')"
                dbObj.execSql(sqlStr)
                sqlStr = "insert into primary_table(primary_name,primary_value,primary_color)values('最重要',2,'-16777216')"
                dbObj.execSql(sqlStr)

                'オプションテーブルに最新バージョンのチェックしたかどうかの情報列を追加する
                sqlStr = "alter table option_table add is_version_check bit"
                ' This is the column that check_latest_version reads.
                dbObj.execSql(sqlStr)

                sqlStr = "alter table option_table add password_text string"
                dbObj.execSql(sqlStr)

                ' Written last, so the stored level becomes 2 only after every earlier statement
                ' has run.
                sqlStr = "update option_table set db_version = 2 where id = 1"
                dbObj.execSql(sqlStr)

            End If
        End If
    End Sub


    ''' <summary>
    ''' Runs the startup update check only when the stored flag equals 1. It downloads a small text
    ''' file into ./data, reads the first comma-separated field of its first line as a Version and
    ''' compares it with the running product version. The dialog appears only when the download is
    ''' newer. Any error, such as a network failure or a malformed version, is reported in a message
    ''' box.
    ''' </summary>
    Private Sub check_latest_version()

        Dim is_version_check As Integer

        'オプションテーブルに設定された最新のバージョンのチェックをを無効化するかどうかの情報を取得
        sqlStr = "select is_version_check from option_table where id = 1"
        ' get_version_check_state turns the stored flag into an Integer, and only the value 1
        ' enables the check.
        is_version_check = dbObj.get_version_check_state(sqlStr)


        If (is_version_check = 1) Then

            Try

                ' The file is saved under ./data, resolved against the current working directory.
                Dim download_dir As String = System.IO.Path.GetFullPath("./data/")

                ' 登録されているプロダクトバージョンを取得します
                Dim product_ver As New Version(System.Windows.Forms.Application.ProductVersion)

                Dim current_ver As String = product_ver.ToString

                Dim wc As New System.Net.WebClient
                ' The request's user-agent carries the product version and the number of rows in
                ' task_finish.
                wc.Headers.Add("user-agent", "pelrolio-project:calrebex-05,private_schedule_" & _
                               System.Windows.Forms.Application.ProductVersion & _
                               ",task_count:" & task_finish.Rows.Count)
                ' DownloadFile overwrites the local copy and blocks the UI thread until the
                ' transfer ends.
                wc.DownloadFile("http://www.pelrolio.example/download/elrovo_latest_version.txt", download_dir & "elrovo_latest_version.txt")
                wc.Dispose()

                Dim latest_ver_file As String
                latest_ver_file = download_dir & "elrovo_latest_version.txt"

                ' The file is read as Shift_JIS, split on commas, and ReadFields takes the first
                ' line.
                Dim parser As New FileIO.TextFieldParser(latest_ver_file, System.Text.Encoding.GetEncoding("Shift_JIS"))
                parser.TextFieldType = FileIO.FieldType.Delimited

                parser.SetDelimiters(",")

                Dim v_str As String()

                ' --- 1行の場合（カンマ区切りの値は配列で返される）
                v_str = parser.ReadFields()
                parser.Close()

                ' The Version constructor throws on a malformed field, and the Catch below handles
                ' it.
                Dim latest_version As New Version(v_str(0))
                Dim new_ver As String = v_str(0)

                Dim version_check_form As New version_check

                If (product_ver < latest_version) Then
                    version_check_form.lb_message.Text = "シンプルなスケジュール帳（仮）の最新バージョンが公開されています。" + vbCrLf + vbCrLf + _
                                                         "Version: " & current_ver & " → Version: " & new_ver & vbCrLf + vbCrLf + _
                                                         "最新バージョンの取得をしますか？"
                    version_check_form.ShowDialog()
                End If
            Catch ex As Exception
                MsgBox("最新バージョンのチェック中にエラーが発生しました" & vbCrLf & _
                       "エラー内容：" & ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' The manual check ignores the stored flag. It always shows the dialog, with either the update
    ''' offer or an up-to-date message.
    ''' </summary>
    Private Sub 最新バージョンのチェックToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 最新バージョンのチェックToolStripMenuItem.Click

        Try

            Dim download_dir As String = System.IO.Path.GetFullPath("./data/")

            ' 登録されているプロダクトバージョンを取得します
            Dim product_ver As New Version(System.Windows.Forms.Application.ProductVersion)

            Dim current_ver As String = product_ver.ToString

            Dim wc As New System.Net.WebClient
            wc.Headers.Add("user-agent", "pelrolio-project:calrebex-05,private_schedule_" & _
                           System.Windows.Forms.Application.ProductVersion & _
                           ",task_count:" & task_finish.Rows.Count)
            wc.DownloadFile("http://www.pelrolio.example/download/elrovo_latest_version.txt", download_dir & "elrovo_latest_version.txt")
            wc.Dispose()

            Dim latest_ver_file As String
            latest_ver_file = download_dir & "elrovo_latest_version.txt"

            Dim parser As New FileIO.TextFieldParser(latest_ver_file, System.Text.Encoding.GetEncoding("Shift_JIS"))
            parser.TextFieldType = FileIO.FieldType.Delimited

            parser.SetDelimiters(",")

            Dim v_str As String()

            ' --- 1行の場合（カンマ区切りの値は配列で返される）
            v_str = parser.ReadFields()
            parser.Close()

            Dim latest_version As New Version(v_str(0))
            Dim new_ver As String = v_str(0)

            Dim version_check_form As New version_check

            ' Same comparison rule as the startup check.
            If (product_ver < latest_version) Then

                version_check_form.lb_message.Text = "シンプルなスケジュール帳（仮）の最新バージョンが公開されています。" + vbCrLf + vbCrLf + _
                                                     "Version: " & current_ver & " → Version: " & new_ver & vbCrLf + vbCrLf + _
                                                     "最新バージョンの取得をしますか？"
            Else
                ' When no update is available, b2 is hidden and b1 is relabelled OK, so the dialog
                ' has a single dismiss button.
                version_check_form.lb_message.Text = "最新のバージョンを使用しています。"
                version_check_form.b2.Visible = False
                version_check_form.b1.Text = "OK"
            End If

            version_check_form.ShowDialog()

        Catch ex As Exception
            MsgBox("最新バージョンのチェック中にエラーが発生しました" & vbCrLf & _
                   "エラー内容：" & ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Copies task_active's column order to the other three grids. This handler is attached only to
    ''' task_active, so reordering the other grids is not copied back, and setting their
    ''' DisplayIndex here does not raise this handler again.
    ''' </summary>
    Private Sub task_active_ColumnDisplayIndexChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles task_active.ColumnDisplayIndexChanged

        'メイン画面の3つのからグリッドのカラムが動かされた時に（つまり列移動が行われた時に）
        '他の2つのグリッドについても同様の列移動を行う

        Dim current_col_0 As Integer
        Dim current_col_1 As Integer
        Dim current_col_2 As Integer
        Dim current_col_3 As Integer
        Dim current_col_4 As Integer
        Dim current_col_5 As Integer

        ' Runs only after Load has finished and while task_active has exactly seven columns: six
        ' visible plus the hidden id.
        If (main_form_inited And (Me.task_active.Columns.Count = 7)) Then

            current_col_0 = task_active.Columns(0).DisplayIndex
            current_col_1 = task_active.Columns(1).DisplayIndex
            current_col_2 = task_active.Columns(2).DisplayIndex
            current_col_3 = task_active.Columns(3).DisplayIndex
            current_col_4 = task_active.Columns(4).DisplayIndex
            current_col_5 = task_active.Columns(5).DisplayIndex

            ' All six positions are read first and then written. Reading inside the loops could
            ' pick up values that were shifted by the writes.
            task_over.Columns(0).DisplayIndex = current_col_0
            task_over.Columns(1).DisplayIndex = current_col_1
            task_over.Columns(2).DisplayIndex = current_col_2
            task_over.Columns(3).DisplayIndex = current_col_3
            task_over.Columns(4).DisplayIndex = current_col_4
            task_over.Columns(5).DisplayIndex = current_col_5

            task_finish.Columns(0).DisplayIndex = current_col_0
            task_finish.Columns(1).DisplayIndex = current_col_1
            task_finish.Columns(2).DisplayIndex = current_col_2
            task_finish.Columns(3).DisplayIndex = current_col_3
            task_finish.Columns(4).DisplayIndex = current_col_4
            task_finish.Columns(5).DisplayIndex = current_col_5

            task_search.Columns(0).DisplayIndex = current_col_0
            task_search.Columns(1).DisplayIndex = current_col_1
            task_search.Columns(2).DisplayIndex = current_col_2
            task_search.Columns(3).DisplayIndex = current_col_3
            task_search.Columns(4).DisplayIndex = current_col_4
            task_search.Columns(5).DisplayIndex = current_col_5

        End If

    End Sub

End Class
