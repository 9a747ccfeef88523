''' <summary>
''' Loads task_table rows into main_form's task grids through db_connect's setDatagrid and sorts
''' tasks into ongoing, overdue and finished groups by the active flag and by each task's end day
''' relative to midnight today. Each refresh writes the loaded row count into its group caption and
''' clears the selection. The ongoing and overdue refreshes then color their grids through
''' dg_design, after the rows are loaded. The search refresh empties its grid and reloads the
''' category combo box.
''' </summary>
Public Class dg_set

    Dim sqlStr As String

    Dim dc As db_connect = New db_connect
    Dim dd As dg_design = New dg_design
    Dim sb As set_combo = New set_combo

    '選択したグリッドビューに中身をセットする　アクティブなタスク（完了済みは除く）
    Sub refresh_active_grid(ByVal target_grid As DataGridView)

        Dim today_str As String
        ' Midnight today, so a task ending today still counts as ongoing; the # delimiters make it
        ' a date literal in the query.
        today_str = Today.Date & " 00:00:00"

        sqlStr = "select task_name,task_cat,task_start_day,task_end_day,task_primary,task_comment,task_id from task_table where task_is_active = true and task_end_day >= #" & today_str & "# order by task_start_day,task_end_day"
        dc.setDatagrid(sqlStr, target_grid)

        main_form.active_group.Text = "現在進行中のタスク (" & target_grid.Rows.Count & "件)"

        target_grid.ClearSelection()

        dd.set_active_grid_color(target_grid)

    End Sub

    '選択したグリッドビューに中身をセットする　期間を過ぎたタスク
    Sub refresh_over_grid(ByVal target_grid As DataGridView)

        Dim today_str As String
        today_str = Today.Date & " 00:00:00"

        ' Strictly before midnight today, the exact complement of the ongoing query, so each
        ' active task appears in exactly one of the two grids.
        sqlStr = "select task_name,task_cat,task_start_day,task_end_day,task_primary,task_comment,task_id from task_table where task_is_active = true and task_end_day <  #" & today_str & "# order by task_end_day"
        dc.setDatagrid(sqlStr, target_grid)

        main_form.over_group.Text = "期限切れのタスク (" & target_grid.Rows.Count & "件)"

        ' An empty overdue grid is disabled, and a later refresh that finds rows enables it again.
        If target_grid.Rows.Count = 0 Then
            target_grid.Enabled = False
        Else
            target_grid.Enabled = True
        End If

        target_grid.ClearSelection()

        dd.set_over_grid_color(target_grid)

    End Sub

    '選択したグリッドビューに中身をセットする　完了済み
    Sub refresh_finish_grid(ByVal target_grid As DataGridView)

        ' Inactive tasks count as finished whatever their dates, with the latest end day first.
        sqlStr = "select task_name,task_cat,task_start_day,task_end_day,task_primary,task_comment,task_id from task_table where task_is_active = false order by task_end_day desc"
        dc.setDatagrid(sqlStr, target_grid)

        main_form.finish_group.Text = "完了済みのタスク (" & target_grid.Rows.Count & "件)"

        target_grid.ClearSelection()

    End Sub

    '選択したグリッドビューに中身をセットする　検索画面用
    Sub refresh_search_grid(ByVal target_grid As DataGridView)

        '空の状態のデータベースをセットする
        'grid側のデータをクリアするため
        sqlStr = "select task_name,task_cat,task_start_day,task_end_day,task_primary,task_comment,task_id,task_is_active from task_table where task_id = 0"
        dc.setDatagrid(sqlStr, target_grid)

        main_form.search_grid_group.Text = "検索結果"

        main_form.search_cat.Items.Clear()

        ' Up to 50 categories, with the most recently made first.
        sqlStr = "select top 50 cat_name from cat_table order by cat_made_day desc"
        sb.set_combo_box(sqlStr, main_form.search_cat)
        main_form.search_cat.SelectedIndex = 0

    End Sub


End Class
