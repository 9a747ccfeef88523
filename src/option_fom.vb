Imports System.Text.RegularExpressions

''' <summary>
''' Settings form. The tree selection decides which of GroupBox1–4 is visible. Each handler writes
''' through dbObj, reloads the grid it changed and then calls set_grid_design. set_grid_design reads
''' the selected tree node again to decide which grid to format, so it must only run while a node is
''' selected.
''' </summary>
Public Class option_fom
    ''' <summary>
    ''' One database helper shared by every handler on the form, for both SQL execution and DataSet
    ''' loading.
    ''' </summary>
    Dim dbObj As New db_connect
    ''' <summary>
    ''' Scratch buffer that every handler overwrites before each statement, so its value carries no
    ''' meaning between calls.
    ''' </summary>
    Dim sqlStr As String
    ''' <summary>
    ''' Category name with single quotes doubled, kept at class level but used only inside
    ''' Button2_Click.
    ''' </summary>
    Dim cat_value As String
   
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'このフォームを閉じる'
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adds a category, or refreshes an existing one, then reloads cat_grid newest first.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'カテゴリ編集項目のカテゴリ追加'
        If cat_name.Text = "" Then
            MsgBox("カテゴリ名が空白です。")
            Exit Sub
        End If

        ' Doubling single quotes lets the name sit inside a quoted SQL literal, for example O'Neil
        ' becomes O''Neil.
        cat_value = Regex.Replace(cat_name.Text, "'", "''")
        'DBにすでに存在するか確認'
        sqlStr = "select * from cat_table where cat_name = '" & cat_value & "'"
        ' A name that already exists only gets its creation date reset to now. No duplicate row is
        ' added, and the name moves to the top of the date-descending list.
        If dbObj.is_exist_row(cat_name.Text, "cat") = True Then
            'すでに存在したら、作成日だけを更新'
            sqlStr = "update cat_table set cat_made_day = now() " & _
                     "where cat_name = '" & cat_value & "'"
        Else
            sqlStr = "insert into cat_table(cat_name,cat_made_day)" & _
                     "values('" & cat_value & "',now())"
        End If
        dbObj.execSql(sqlStr)

        ' The column order name, date, id is relied on elsewhere: set_grid_design hides index 2,
        ' and the delete handlers read the id from Cells(2).
        sqlStr = "select cat_name,cat_made_day,cat_id from cat_table order by cat_made_day desc"
        cat_grid.DataSource = dbObj.set_dataset(sqlStr).Tables(0)

        cat_name.Text = ""
        cat_name.Focus()

        'グリッドの表示設定'
        set_grid_design()
    End Sub

    ''' <summary>
    ''' Any node text that matches none of the first four labels falls through to the last branch
    ''' and is treated as task name history.
    ''' </summary>
    Private Sub option_tree_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles option_tree.AfterSelect
        If option_tree.SelectedNode.Text = "カテゴリ編集" Then
            GroupBox1.Visible = True
            GroupBox2.Visible = False
            GroupBox3.Visible = False
            GroupBox4.Visible = False
        ElseIf option_tree.SelectedNode.Text = "重要度の編集" Then
            GroupBox1.Visible = False
            GroupBox2.Visible = False
            GroupBox3.Visible = True
            GroupBox4.Visible = False

            ' Importance rows are sorted by their numeric value, with the id in column 2 for
            ' deletion and hiding.
            sqlStr = "select primary_name,primary_value,primary_id from primary_table order by primary_value"
            primary_grid.DataSource = dbObj.set_dataset(sqlStr).Tables(0)
        ElseIf option_tree.SelectedNode.Text = "パスワードの設定" Then
            GroupBox1.Visible = False
            GroupBox2.Visible = False
            GroupBox3.Visible = False
            GroupBox4.Visible = True

            Dim is_pass As Boolean
            ' Options live in a single row with id 1, which every password read and update
            ' targets.
            sqlStr = "select is_password from option_table where id = 1"
            is_pass = dbObj.is_use_password(sqlStr)

            ' When a password is in use, the stored text is put in both boxes, so Button4 passes
            ' its match check without retyping. Changing the radio buttons here also raises
            ' none_pass_CheckedChanged whenever none_pass actually changes state.
            If is_pass = True Then
                use_pass.Checked = True
                none_pass.Checked = False

                sqlStr = "select password_text from option_table where id = 1"
                pass_text.Text = dbObj.get_password(sqlStr)
                pass_text_re.Text = pass_text.Text
            Else
                use_pass.Checked = False
                none_pass.Checked = True
                pass_text.Enabled = False
                pass_text_re.Enabled = False
            End If
            


        ElseIf option_tree.SelectedNode.Text = "備考欄入力履歴" Then
            GroupBox1.Visible = False
            GroupBox2.Visible = True
            GroupBox3.Visible = False
            GroupBox4.Visible = False

            ' Both history views share GroupBox2 and history_grid. Only this title and the headers
            ' set later tell them apart.
            GroupBox2.Text = "備考欄入力履歴"

            'コメント履歴を表示'
            sqlStr = "select comment_value,comment_made_day,comment_id from comment_history_table order by comment_made_day desc"
            history_grid.DataSource = dbObj.set_dataset(sqlStr).Tables(0)
        Else
            GroupBox1.Visible = False
            GroupBox2.Visible = True
            GroupBox3.Visible = False
            GroupBox4.Visible = False

            GroupBox2.Text = "タスク名入力履歴"

            'タスク名の入力履歴を表示'
            sqlStr = "select task_name,task_made_day,task_id from task_history_table order by task_made_day desc"
            history_grid.DataSource = dbObj.set_dataset(sqlStr).Tables(0)
        End If

        'グリッドの表示設定'
        set_grid_design()
    End Sub

    ''' <summary>
    ''' Clears the initial highlight so no category row starts out selected.
    ''' </summary>
    Private Sub option_fom_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'グリッドの選択を解除'
        cat_grid.ClearSelection()
    End Sub

    ''' <summary>
    ''' Disabling the menu with no selected row keeps the delete item from running on an empty
    ''' selection.
    ''' </summary>
    Private Sub history_context_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles history_context.Opening
        'コンテキストを選択状態に応じて有効、無効に変更'
        If history_grid.SelectedRows.Count > 0 Then
            history_context.Enabled = True
        Else
            history_context.Enabled = False
        End If
    End Sub

    Private Sub cat_context_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cat_context.Opening
        '選択行数 > 0 & 未分類を含まない場合に有効にする'
        If cat_grid.SelectedRows.Count > 0 And is_incluede_m() = False Then
            cat_context.Enabled = True
        Else
            cat_context.Enabled = False
        End If
    End Sub

    Private Sub 削除ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 削除ToolStripMenuItem1.Click

        ' Only OK deletes. Cancel skips straight to reformatting the grid.
        Select Case MsgBox(cat_grid.SelectedRows.Count & "件のカテゴリを削除します。よろしいですか？", MsgBoxStyle.OkCancel)
            Case MsgBoxResult.Ok
                'OKが押された時の処理'
                For H = 0 To cat_grid.SelectedRows.Count - 1
                    sqlStr = "delete from cat_table where cat_id = " & _
                         cat_grid.SelectedRows(H).Cells(2).Value.ToString

                    dbObj.execSql(sqlStr)
                Next

                'カテゴリグリッドを更新'
                sqlStr = "select cat_name,cat_made_day,cat_id from cat_table order by cat_made_day desc"
                cat_grid.DataSource = dbObj.set_dataset(sqlStr).Tables(0)

                cat_name.Text = ""
                cat_name.Focus()
        End Select

        'グリッドの表示設定'
        set_grid_design()
    End Sub

    ''' <summary>
    ''' Deletes the selected history rows from the comment or task table, chosen by the current tree
    ''' node.
    ''' </summary>
    Private Sub 削除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 削除ToolStripMenuItem.Click
        Dim del_sql As String

        Select Case MsgBox(history_grid.SelectedRows.Count & "件の入力履歴を削除します。よろしいですか？", MsgBoxStyle.OkCancel)
            Case MsgBoxResult.Ok
                'OKが押された時の処理'
                If option_tree.SelectedNode.Text = "備考欄入力履歴" Then
                    ' Only the table prefix differs between the two history kinds. Each row's id
                    ' is appended inside the loop.
                    del_sql = "delete from comment_history_table where comment_id = "
                Else
                    del_sql = "delete from task_history_table where task_id = "
                End If
                For H = 0 To history_grid.SelectedRows.Count - 1
                    sqlStr = del_sql & _
                                history_grid.SelectedRows(H).Cells(2).Value.ToString

                    dbObj.execSql(sqlStr)
                Next

                'タスクグリッドを再度表示'
                sqlStr = "select task_name,task_made_day from task_history_table order by task_made_day desc"
                history_grid.DataSource = dbObj.set_dataset(sqlStr).Tables(0)

        End Select

        ' Runs after both OK and Cancel. It reloads history_grid with the id column for the
        ' current node, replacing whatever the confirmed branch bound, so set_grid_design finds a
        ' column 2 to hide.
        If option_tree.SelectedNode.Text = "備考欄入力履歴" Then
            GroupBox1.Visible = False
            GroupBox2.Visible = True
            GroupBox2.Text = "備考欄入力履歴"

            'コメント履歴を表示'
            sqlStr = "select comment_value,comment_made_day,comment_id from comment_history_table order by comment_made_day desc"
            history_grid.DataSource = dbObj.set_dataset(sqlStr).Tables(0)

        Else
            GroupBox1.Visible = False
            GroupBox2.Visible = True
            GroupBox2.Text = "タスク名入力履歴"

            'タスク名の入力履歴を表示'
            sqlStr = "select task_name,task_made_day,task_id from task_history_table order by task_made_day desc"
            history_grid.DataSource = dbObj.set_dataset(sqlStr).Tables(0)
        End If

        'グリッドの表示設定'
        set_grid_design()
    End Sub

    ''' <summary>
    ''' Called after every grid reload. It formats only the grid belonging to the selected node and
    ''' assumes that grid has at least three columns. The password node needs no formatting.
    ''' </summary>
    Public Sub set_grid_design()
        '各グリッドの見やすい表示設定'
        If option_tree.SelectedNode.Text = "カテゴリ編集" Then
            '履歴管理'
            cat_grid.Columns(2).Visible = False

            cat_grid.Columns(0).HeaderText = "カテゴリ名"
            cat_grid.Columns(1).HeaderText = "作成日"
        ElseIf option_tree.SelectedNode.Text = "重要度の編集" Then
            '重要度の設定'
            primary_grid.Columns(0).HeaderText = "重要度名"
            primary_grid.Columns(1).HeaderText = "重要度"

            ' Weights 10 and 4 give the name column about 10/14 (roughly 71%) of the fill width
            ' when the columns are in fill mode. The value column never shrinks below 50 pixels.
            primary_grid.Columns(0).FillWeight = 10
            primary_grid.Columns(1).MinimumWidth = 50

            primary_grid.Columns(1).FillWeight = 4

            ' Resets the importance combo to its first item on every format pass, which
            ' primary_bt_Click relies on having a selection.
            primary_value.SelectedIndex = 0

            primary_grid.Columns(2).Visible = False

        ElseIf option_tree.SelectedNode.Text = "パスワードの設定" Then

        Else
            history_grid.Columns(2).Visible = False

            'それ以外ならタスク入力履歴と判断'
            If option_tree.SelectedNode.Text = "備考欄入力履歴" Then
                history_grid.Columns(0).HeaderText = "備考入力履歴"
                history_grid.Columns(1).HeaderText = "入力日"
            Else
                history_grid.Columns(0).HeaderText = "タスク名入力履歴"
                history_grid.Columns(1).HeaderText = "入力日"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True at the first selected row whose name column equals 未分類, and False when no
    ''' selected row matches, including an empty selection.
    ''' </summary>
    Function is_incluede_m() As Boolean
        'カテゴリグリッドの中に未分類があるかどうか返す'
        For i = 0 To cat_grid.SelectedRows.Count - 1
            If cat_grid.SelectedRows(i).Cells(0).Value.ToString = "未分類" Then
                Return True
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' Cancel leaves primary_color's current colour unchanged.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        '重要度追加のカラー選択ボタン'
        Dim colorDlg As New ColorDialog
        If (colorDlg.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            primary_color.BackColor = colorDlg.Color
        End If
    End Sub

    ''' <summary>
    ''' Adds an importance level with a name, a numeric value from the combo and a colour, then
    ''' reloads the list sorted by value.
    ''' </summary>
    Private Sub primary_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primary_bt.Click
        '重要度グリッドの追加ボタン'
        If primary_name.Text = "" Then
            MsgBox("重要度名が空白です。")
            Exit Sub
        End If

        Dim primary_name_value As String
        Dim primary_value_value As String
        Dim primary_color_value As String
        primary_name_value = Regex.Replace(primary_name.Text, "'", "''")
        ' Inserted unquoted below, so the combo items must be numeric text. A missing selection
        ' would make SelectedItem Nothing.
        primary_value_value = primary_value.SelectedItem.ToString
        ' The colour is stored as the signed 32-bit ARGB integer in text form. For example,
        ' Color.Black gives -16777216.
        primary_color_value = primary_color.BackColor.ToArgb().ToString

        sqlStr = "insert into primary_table(primary_name,primary_value,primary_color) " & _
                 "values('" & primary_name_value & "'," & _
                 primary_value_value & ",'" & _
                 primary_color_value & "')"


        dbObj.execSql(sqlStr)

        '一覧を再み表示'
        sqlStr = "select primary_name,primary_value,primary_id from primary_table order by primary_value"
        primary_grid.DataSource = dbObj.set_dataset(sqlStr).Tables(0)

        'フォームの初期化'
        primary_name.Text = ""
        ' Restores the entry defaults: empty name, first combo item and black colour.
        primary_value.SelectedIndex = 0
        primary_color.BackColor = Color.Black
        primary_name.Focus()

        'グリッドの表示設定'
        set_grid_design()
    End Sub

    ''' <summary>
    ''' Deletes the selected importance levels by the id in hidden column 2, then resets the entry
    ''' fields as primary_bt_Click does.
    ''' </summary>
    Private Sub 削除ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 削除ToolStripMenuItem2.Click
        Select Case MsgBox(primary_grid.SelectedRows.Count & "件の重要度を削除します。よろしいですか？", MsgBoxStyle.OkCancel)
            Case MsgBoxResult.Ok
                'OKが押された時の処理'
                For H = 0 To primary_grid.SelectedRows.Count - 1
                    sqlStr = "delete from primary_table where primary_id = " & _
                         primary_grid.SelectedRows(H).Cells(2).Value.ToString

                    dbObj.execSql(sqlStr)
                Next

                '一覧を再み表示'
                sqlStr = "select primary_name,primary_value,primary_id from primary_table order by primary_value"
                primary_grid.DataSource = dbObj.set_dataset(sqlStr).Tables(0)

                'フォームの初期化'
                primary_name.Text = ""
                primary_value.SelectedIndex = 0
                primary_color.BackColor = Color.Black
                primary_name.Focus()
        End Select

        'グリッドの表示設定'
        set_grid_design()
    End Sub

    Private Sub primary_context_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles primary_context.Opening
        '重要度を1つでも削除したら、システム的におかしくなるため、全件選択時は使用できない'
        If primary_grid.SelectedRows.Count <> primary_grid.Rows.Count Then
            primary_context.Enabled = True
        Else
            primary_context.Enabled = False
        End If
    End Sub

    Private Sub none_pass_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles none_pass.CheckedChanged
        ' Password boxes are editable only while the "use password" choice is active.
        If none_pass.Checked = True Then
            pass_text.Enabled = False
            pass_text_re.Enabled = False
        Else
            pass_text.Enabled = True
            pass_text_re.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Saves the password setting to option row 1, either clearing it or storing the typed password
    ''' after validation.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If none_pass.Checked = True Then
            '無しが選択されていた場合、パスワードを無しにする'
            sqlStr = "update option_table " & _
                     "set is_password = no," & _
                     "password_text = ''" & _
                     " where id = 1"
            dbObj.execSql(sqlStr)

            MsgBox("パスワードを無しに設定しました。")

            'テキストボックスを初期化'
            pass_text.Text = ""
            pass_text_re.Text = ""

        Else
            'パスワードとパスワード確認が一致しているか'
            If pass_text.Text <> pass_text_re.Text Then
                MsgBox("パスワードとパスワード確認が一致しません")

                pass_text.Focus()

                Exit Sub
            End If


            'パスワードが空白じゃないかどうか調べる'
            If pass_text.Text = "" Then
                MsgBox("パスワードが空白です")
                Exit Sub
            End If

            'パスワードの指定があればパスワード'
            Dim pass_value As String
            ' Same quote doubling as category names, so a password containing an apostrophe still
            ' forms a valid literal.
            pass_value = Regex.Replace(Me.pass_text.Text, "'", "''")

            sqlStr = "update option_table " & _
                     "set is_password = yes," & _
                     "password_text = '" & pass_value & "'" & _
                     " where id = 1"
            dbObj.execSql(sqlStr)

            MsgBox("パスワードを設定しました。")
        End If
    End Sub
End Class
