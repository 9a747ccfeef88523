''' <summary>
''' Edits one existing task, the row in task_table whose task_id equals target_id, which must be set
''' before either save path runs. Both the Button1 click and Enter in the name or comment box copy
''' the controls into the form's fields, update the task row, and add or refresh entries in the name
''' and comment history tables. They then call task_edited, which reads those same fields to redraw
''' main_form's active, overdue and finished grids and select the edited row. The form closes after
''' that. The two date pickers' handlers keep the start no later than the end.
''' </summary>
Public Class edit_form

    ' 変更対象となるタスク行ID
    Public target_id As String

    ' 編集対象となるコントロールに格納された値変数
    Dim task_name As String
    Dim task_cat As String
    Dim task_primary As String
    Dim task_start_day As Date
    Dim task_end_day As Date
    Dim task_comment As String
    ''' <summary>
    ''' Set by the save paths and read afterwards by task_edited, where it picks the finished grid
    ''' (False) or the active/overdue grids (True), so it must be filled before task_edited runs.
    ''' </summary>
    Dim task_is_active As Boolean

    ' DB操作用インスタンス
    Private dbObj As New db_connect

    ' SQL文記述用インスタンス
    Dim sqlStr As String

    ' 編集らフォーム対応用クラス
    Public dg_s As New dg_set

    ' キャンセルボタンを押した時の処理
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Closes without writing anything, so the database and the main grids stay as they were.
        Me.Close()
    End Sub

    ' カテゴリ作成ボタンを押した時の処理
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        add_cat.add_and_select(input_category)
    End Sub

    ' 修正ボタンを押した時の処理
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Disabled first so a second click cannot run the update and history writes again before
        ' the form closes.
        Button1.Enabled = False

        ' 各コントロールに格納された値を変数に格納
        task_name = input_name.Text
        ' A priority must be selected; with no selection SelectedItem is Nothing and ToString
        ' throws before anything is written.
        task_primary = input_primary.SelectedItem.ToString()
        task_start_day = input_start_day.Value
        task_end_day = input_end_day.Value
        task_comment = input_comment.Text
        task_cat = input_category.Text
        If task_status_go.Checked Then
            task_is_active = True
        Else
            task_is_active = False
        End If

        ' The dates, the active flag and target_id are joined into the text. The four "?" markers
        ' are filled positionally by execSql's arguments: name, category, priority, comment, in
        ' that order. Reordering either side swaps the columns.
        sqlStr = "update task_table set task_name = ?,task_cat = ?,task_start_day = '" & task_start_day & "',task_end_day = '" & task_end_day & "',task_primary = ?,task_comment = ?,task_is_active = " & task_is_active & " where task_id = " & target_id
        dbObj.execSql(sqlStr, task_name, task_cat, task_primary, task_comment)

        ' An empty name writes no history. Otherwise is_exist_row with "task" chooses between
        ' inserting a new history row and refreshing the date on the existing one.
        If Not task_name = "" Then
            If Not dbObj.is_exist_row(task_name, "task") Then
                sqlStr = "insert into task_history_table(task_name,task_made_day)values(?,now())"
            Else
                sqlStr = "update task_history_table set task_made_day = now() where task_name = ?"
            End If
            dbObj.execSql(sqlStr, task_name)
        End If
        ' Same insert-or-refresh rule for comments, checked with "com" against
        ' comment_history_table.
        If Not task_comment = "" Then
            If Not dbObj.is_exist_row(task_comment, "com") Then
                sqlStr = "insert into comment_history_table(comment_value,comment_made_day)values(?,now())"
            Else
                sqlStr = "update comment_history_table set comment_made_day = now() where comment_value = ?"
            End If
            dbObj.execSql(sqlStr, task_comment)
        End If

        ' 値を更新したタスクに該当する一覧を再描画し、
        ' 編集したタスクの行をに移動・選択状態にする
        Call task_edited()

        ' Closes only after task_edited, so main_form already shows the saved values.
        Me.Close()
    End Sub

    ' エンターキーを押した時の処理
    Private Sub input_name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles input_name.KeyPress, input_comment.KeyPress
        ' Only Enter saves; other keys pass through as normal typing. This handler serves both the
        ' name and comment boxes.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            ' Repeats the Button1_Click save path step for step, so a change to one must be copied
            ' to the other.
            Button1.Enabled = False

            ' 各コントロールに格納された値を変数に格納
            task_name = input_name.Text
            task_primary = input_primary.SelectedItem.ToString()
            task_start_day = input_start_day.Value
            task_end_day = input_end_day.Value
            task_comment = input_comment.Text
            task_cat = input_category.Text
            If task_status_go.Checked Then
                task_is_active = True
            Else
                task_is_active = False
            End If

            ' 該当タスクを探し、
            ' 各コントロールに表示されている値で更新する
            sqlStr = "update task_table set task_name = ?,task_cat = ?,task_start_day = '" & task_start_day & "',task_end_day = '" & task_end_day & "',task_primary = ?,task_comment = ?,task_is_active = " & task_is_active & " where task_id = " & target_id
            dbObj.execSql(sqlStr, task_name, task_cat, task_primary, task_comment)

            ' 各種履歴を残す
            If Not task_name = "" Then
                If Not dbObj.is_exist_row(task_name, "task") Then
                    sqlStr = "insert into task_history_table(task_name,task_made_day)values(?,now())"
                Else
                    sqlStr = "update task_history_table set task_made_day = now() where task_name = ?"
                End If
                dbObj.execSql(sqlStr, task_name)
            End If

            If Not task_comment = "" Then
                If Not dbObj.is_exist_row(task_comment, "com") Then
                    sqlStr = "insert into comment_history_table(comment_value,comment_made_day)values(?,now())"
                Else
                    sqlStr = "update comment_history_table set comment_made_day = now() where comment_value = ?"
                End If
                dbObj.execSql(sqlStr, task_comment)
            End If

            ' 値を更新したタスクに該当する一覧を再描画し、
            ' 編集したタスクの行をに移動・選択状態にする
            Call task_edited()

            Me.Close()
        End If
    End Sub

    Private Sub input_start_day_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles input_start_day.ValueChanged
        ' When the start moves past the end, the end becomes the start's day at 23:59:59. Setting
        ' it fires input_end_day_ValueChanged, but start ≤ end then holds, so there is no loop.
        If input_start_day.Value > input_end_day.Value Then
            input_end_day.Value = Convert.ToDateTime(Format(input_start_day.Value, "yyyy/MM/dd 23:59:59"))
        End If
    End Sub

    Private Sub input_end_day_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles input_end_day.ValueChanged
        If input_start_day.Value > input_end_day.Value Then
            ' Mirror rule: the start becomes the end's day at 00:00:01. For example, an end moved
            ' to 10:00 on a day before the start makes the start 00:00:01 of that day.
            input_start_day.Value = Convert.ToDateTime(Format(input_end_day.Value, "yyyy/MM/dd 00:00:01"))
        End If
    End Sub

    '********************************************************************************
    '* effect   編集したタスクに該当する一覧を再描画し、新しい位置でのタスクを選択する
    '* argument なし
    '********************************************************************************
    Private Sub task_edited()
        ' Reused by whichever search loop runs below.
        Dim i As Integer

        ' 編集タスクのアクティブ状態がtrueなら
        If task_is_active Then

            ' 状態が「未完」の時
            ' 終了日が現在日時より後であればタスク状態は「実行中」で更新
            If task_end_day >= DateTime.Now Then
                ' Active and not yet past its end, so the task lands in the active grid. Both
                ' grids are refreshed because the edit may have moved it out of the overdue one.
                dg_s.refresh_active_grid(main_form.task_active)
                dg_s.refresh_over_grid(main_form.task_over)

                ' イテレータで更新後の場所を検出、枠内に収まるなら選択する
                For i = 0 To (main_form.task_active.Rows.Count - 1) Step 1
                    ' Column 6 holds the task id, compared as integers. If no row matches, nothing
                    ' is selected or scrolled.
                    If Convert.ToInt32(main_form.task_active.Rows(i).Cells(6).Value) = Convert.ToInt32(target_id) Then
                        main_form.task_active.Rows(i).Selected = True
                        ' Scrolls so the found row is the first one visible.
                        main_form.task_active.FirstDisplayedScrollingRowIndex = i
                        Exit For
                    End If
                Next

            ' 終了日が現在日時より前であれば期限切れの一覧を更新
            Else
                ' Active but past its end date, so the row is sought in the overdue grid instead.
                dg_s.refresh_over_grid(main_form.task_over)
                dg_s.refresh_active_grid(main_form.task_active)

                ' イテレータで更新後の場所を検出、枠内に収まるなら選択する
                For i = 0 To (main_form.task_over.Rows.Count - 1) Step 1
                    If Convert.ToInt32(main_form.task_over.Rows(i).Cells(6).Value) = Convert.ToInt32(target_id) Then
                        main_form.task_over.Rows(i).Selected = True
                        main_form.task_over.FirstDisplayedScrollingRowIndex = i
                        Exit For
                    End If
                Next
            End If

            dg_s.refresh_finish_grid(main_form.task_finish)

            ' Cleared so that only the edited row in the active or overdue grid appears selected.
            main_form.task_finish.ClearSelection()

        Else
            ' For an inactive task, only the grid refreshed first has its selection cleared. The
            ' other keeps whatever its refresh leaves.
            If task_end_day >= DateTime.Now Then
                dg_s.refresh_active_grid(main_form.task_active)
                main_form.task_active.ClearSelection()
                dg_s.refresh_over_grid(main_form.task_over)

            Else
                dg_s.refresh_over_grid(main_form.task_over)
                main_form.task_over.ClearSelection()
                dg_s.refresh_active_grid(main_form.task_active)

            End If
            dg_s.refresh_finish_grid(main_form.task_finish)


            ' イテレータで更新後の場所を検出、枠内に収まるなら選択する
            For i = 0 To (main_form.task_finish.Rows.Count - 1) Step 1
                ' An inactive task is looked for in the finished grid, using the same column-6 id
                ' match and scroll.
                If Convert.ToInt32(main_form.task_finish.Rows(i).Cells(6).Value) = Convert.ToInt32(target_id) Then
                    main_form.task_finish.Rows(i).Selected = True
                    main_form.task_finish.FirstDisplayedScrollingRowIndex = i
                    Exit For
                End If
            Next
        End If
    End Sub

End Class
