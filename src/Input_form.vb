' Adds a task to the database from this input form and then updates the main form. A save runs
' when the add button is clicked or Enter is pressed in the name or comment box. It inserts a
' task_table row, then records or refreshes the name and comment in their history tables. It then
' reloads either the active grid or the overdue grid on main_form, depending on the end day. After
' that it closes the form or clears the inputs for another entry. The two date pickers correct
' each other so the start never falls after the end.
Imports System.Drawing.Color

Public Class Input_form

    Dim task_name As String
    Dim task_category As String
    Dim task_category_id As Integer
    Dim task_primary As String
    Dim task_start_day As DateTime
    Dim task_end_day As DateTime
    Dim task_comment As String
    Dim dbObj As New db_connect
    ''' <summary>
    ''' Shared by every handler and refresh_combo; each query overwrites it before use.
    ''' </summary>
    Dim sqlStr As String
    Dim sb As New set_combo
    Public dg_s As New dg_set

    Private Sub Input_form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Private Sub bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles add_task_bt.Click
        ' Blocks a second click while the inserts run; it is re-enabled at the end of the handler.
        add_task_bt.Enabled = False
        ' The typed text goes into the SQL as parameters, so O'Neil is stored as typed.
        task_name = input_name.Text
        ' Needs an item selected in input_primary, or SelectedItem is Nothing and ToString throws;
        ' refresh_combo selects the first item after each save.
        task_primary = input_primary.SelectedItem.ToString
        task_start_day = input_start_day.Value
        task_end_day = input_end_day.Value
        task_comment = input_comment.Text
        task_category = input_category.Text
        sqlStr = "select cat_id from cat_table where cat_name = '" & task_category & "'"

        ' The four ? placeholders are positional and are filled by execSql's arguments in this
        ' order: name, category text, primary, comment. The two dates are written into the string
        ' using the default DateTime-to-String conversion of the current culture.
        sqlStr = "insert into task_table(task_name,task_cat,task_primary,task_start_day,task_end_day,task_comment,task_is_active)values(?,?,?,'" & task_start_day & "','" & task_end_day & "',?,true)"
        dbObj.execSql(sqlStr, task_name, task_category, task_primary, task_comment)
        If Not task_name = "" Then
            ' When is_exist_row reports the name, its task_made_day is reset to now instead of
            ' inserting. This puts it first in input_name, because refresh_combo orders by
            ' task_made_day descending.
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
        ' An end day equal to or later than now counts as active. For example, an end of today
        ' 23:59:59 checked at 15:00 compares as 1 and goes to the active grid, while yesterday's
        ' end goes to the overdue grid.
        If Date.Compare(task_end_day, Date.Now) >= 0 Then
            dg_s.refresh_active_grid(main_form.task_active)
            Dim sqlselectStr As String
            Dim i As Integer

            ' The largest task_id is taken as the row just inserted.
            sqlselectStr = "select max(task_id) from task_table "
            For i = 0 To main_form.task_active.Rows.Count - 1
                ' Cell 6 of the grid row holds the task id. get_task_id is queried again on every
                ' pass, and the loop stops at the first match, which it selects and scrolls into
                ' view.
                If Convert.ToInt32(main_form.task_active.Rows(i).Cells(6).Value) = dbObj.get_task_id(sqlselectStr) Then
                    main_form.task_active.Rows(i).Selected = True
                    main_form.task_active.FirstDisplayedScrollingRowIndex = i
                    Exit For
                End If
            Next
        Else
            dg_s.refresh_over_grid(main_form.task_over)
            Dim sqlselectStr As String
            Dim i As Integer

            sqlselectStr = "select max(task_id) from task_table "
            For i = 0 To main_form.task_over.Rows.Count - 1
                If Convert.ToInt32(main_form.task_over.Rows(i).Cells(6).Value) = dbObj.get_task_id(sqlselectStr) Then
                    main_form.task_over.Rows(i).Selected = True
                    main_form.task_over.FirstDisplayedScrollingRowIndex = i
                    Exit For
                End If
            Next
        End If

        ' Close does not leave this method, so the reset lines below still run after it.
        If Not is_continue.Checked Then
            Me.Close()
        End If
        input_name.Text = ""
        input_comment.Text = ""
        ' Reloads the lists so the name and comment just saved appear at the top.
        Call refresh_combo()
        add_task_bt.Enabled = True
        input_name.Focus()
    End Sub


    ''' <summary>
    ''' Lets the user pick a background color for the comment box, then shows the chosen color's
    ''' name.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim cd As ColorDialog = New ColorDialog()

        ' 初期表示色を設定する。 
        cd.Color = input_comment.BackColor
        cd.FullOpen = True

        cd.AnyColor = True
        cd.SolidColorOnly = True

        ' Four preset swatches shown in the dialog's custom color area.
        Dim CustomClrs(3) As Integer
        CustomClrs(0) = 8405247
        CustomClrs(1) = 16744512
        CustomClrs(2) = 8453952
        CustomClrs(3) = 4227327
        cd.CustomColors = CustomClrs

        cd.ShowHelp = True
        ' [色の設定]ダイアログを表示する 
        If cd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            '背景色を選択した色に変更する 
            input_comment.BackColor = cd.Color
            MsgBox(cd.Color.Name)
        End If

        ' リソースを解放する 
        cd.Dispose()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' If the end moves before the start, the start is pulled to 00:00:01 on the end's date. For
    ''' example, with a start of day D 09:00 and a new end of day D-1 18:00, the start becomes D-1
    ''' 00:00:01. The ValueChanged that this triggers on the start then finds start &lt;= end and
    ''' changes nothing.
    ''' </summary>
    Private Sub input_end_day_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles input_end_day.ValueChanged
        If input_start_day.Value > input_end_day.Value Then
            input_start_day.Value = Convert.ToDateTime(Format(input_end_day.Value, "yyyy/MM/dd 00:00:01"))
        End If

    End Sub

    ''' <summary>
    ''' Clears and refills the three combo boxes from the database. Setting SelectedIndex to 0 needs
    ''' primary_table to return at least one row.
    ''' </summary>
    Private Sub refresh_combo()
        input_name.Items.Clear()
        input_primary.Items.Clear()
        input_comment.Items.Clear()

        sqlStr = "select task_name from task_history_table order by task_made_day desc"
        sb.set_combo_box(sqlStr, input_name)
        sqlStr = "select primary_name from primary_table"
        sb.set_combo_box(sqlStr, input_primary)
        input_primary.SelectedIndex = 0
        sqlStr = "select comment_value from comment_history_table order by comment_made_day desc"
        sb.set_combo_box(sqlStr, input_comment)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        add_cat.add_and_select(input_category)

    End Sub

    ''' <summary>
    ''' Enter in the name or comment box runs the same save sequence as the add button, but it does
    ''' not select the new row in the grid.
    ''' </summary>
    Private Sub input_name_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles input_name.KeyPress, input_comment.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            add_task_bt.Enabled = False
            task_name = input_name.Text
            task_primary = input_primary.SelectedItem.ToString
            task_start_day = input_start_day.Value
            task_end_day = input_end_day.Value
            task_comment = input_comment.Text
            task_category = input_category.Text
            sqlStr = "select cat_id from cat_table where cat_name = '" & task_category & "'"

            sqlStr = "insert into task_table(task_name,task_cat,task_primary,task_start_day,task_end_day,task_comment,task_is_active)values(?,?,?,'" & task_start_day & "','" & task_end_day & "',?,true)"
            dbObj.execSql(sqlStr, task_name, task_category, task_primary, task_comment)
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
            If Date.Compare(task_end_day, Date.Now) >= 0 Then
                dg_s.refresh_active_grid(main_form.task_active)
            Else
                dg_s.refresh_over_grid(main_form.task_over)
            End If
            If Not is_continue.Checked Then
                Me.Close()
            End If
            input_name.Text = ""
            input_comment.Text = ""

            Call refresh_combo()
            add_task_bt.Enabled = True
            input_name.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The mirror of the end-day rule: a start after the end pushes the end to 23:59:59 on the
    ''' start's date.
    ''' </summary>
    Private Sub input_start_day_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles input_start_day.ValueChanged
        If input_start_day.Value > input_end_day.Value Then

            input_end_day.Value = Convert.ToDateTime(Format(input_start_day.Value, "yyyy/MM/dd 23:59:59"))
        End If
    End Sub
End Class
