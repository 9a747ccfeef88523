''' <summary>
''' Covers creating, editing, completing and deleting tasks from the main form and its input, edit
''' and add_cat dialogs. Each test queues dialog handlers with UI.Answer before UI.Run, fills the
''' controls and clicks their buttons. It then checks which list holds the task, which row is
''' selected and what was written to the history tables.
''' </summary>
Public Class TaskTests
    Inherits ProgramTest

    <Fact>
    Public Sub NewTaskIsSavedSelectedAndRemembered()
        ' The handler fills in the name and remark and clicks add. The new task is then the only
        ' selected row in the active list, and each history table holds its text once.
        UI.Answer(Sub(f)
                      Dim input As Input_form = CType(f, Input_form)
                      input.input_name.Text = "報告書"
                      input.input_comment.Text = "メモ"
                      input.add_task_bt.PerformClick()
                  End Sub)
        UI.Run(Sub()
                   Dim form As main_form = Main()
                   form.Button1.PerformClick()
                   Assert.Equal({"報告書"}, Selected(form.task_active))
               End Sub)
        Assert.Equal(1, Count("select count(*) from task_history_table where task_name = '報告書'"))
        Assert.Equal(1, Count("select count(*) from comment_history_table where comment_value = 'メモ'"))
    End Sub

    <Fact>
    Public Sub EnterSavesAndContinuousInputKeepsTheFormOpen()
        Dim still_open As Boolean
        UI.Answer(Sub(f)
                      Dim input As Input_form = CType(f, Input_form)
                      ' With is_continue checked, the form is expected to stay open after saving,
                      ' so one handler saves twice before Button1 is clicked.
                      input.is_continue.Checked = True
                      ' An end day of yesterday sends both tasks to the overdue list.
                      input.input_end_day.Value = Now.AddDays(-1)
                      input.input_name.Text = "昨日の分"
                      UI.Press(input.input_name, ControlChars.Cr)
                      ' The end day and name are set again, so the second save, made by Enter in
                      ' the remark box, carries the same values. The name history still counts 1,
                      ' so a repeated name is stored once.
                      input.input_end_day.Value = Now.AddDays(-1)
                      input.input_name.Text = "昨日の分"
                      UI.Press(input.input_comment, ControlChars.Cr)
                      still_open = input.Visible
                      input.Button1.PerformClick()
                  End Sub)
        UI.Run(Sub()
                   Dim form As main_form = Main()
                   form.新規タスク作成ToolStripMenuItem.PerformClick()
                   Assert.Equal({"昨日の分", "昨日の分"}, Names(form.task_over))
               End Sub)
        Assert.True(still_open)
        Assert.Equal(1, Count("select count(*) from task_history_table"))
    End Sub

    <Fact>
    Public Sub NewCategoryIsMadeAndSelected()
        db.execSql("update cat_table set cat_made_day = #" & Today.AddDays(-1) & "#")
        Dim category As Object = Nothing
        UI.Answer(Sub(f)
                      Dim input As Input_form = CType(f, Input_form)
                      ' Button4 leads to the add_cat handler. The category read right after it is
                      ' expected to be the new 仕事.
                      input.Button4.PerformClick()
                      category = input.input_category.SelectedItem
                      input.Button1.PerformClick()
                  End Sub,
                  Sub(f)
                      Dim add As add_cat = CType(f, add_cat)
                      ' Button1 with no name gives the blank-name message. ChrW(13) is Enter,
                      ' which then saves 仕事.
                      add.Button1.PerformClick()
                      add.cat_name.Text = "仕事"
                      UI.Press(add.cat_name, ChrW(13))
                  End Sub, UI.Ok)
        UI.Run(Sub() Main().Button1.PerformClick())
        Assert.Equal("仕事", category)
        Assert.Equal({"カテゴリ名が空白です。"}, UI.Messages)
    End Sub

    ''' <summary>
    ''' The edit form is expected to open on the selected task's name. Marking the task finished
    ''' moves it out of the active list and leaves it selected in the finished one.
    ''' </summary>
    <Fact>
    Public Sub EditMovesTheTaskToItsStateList()
        AddTask("作業", Today, Today.AddDays(1))
        Dim shown As String = Nothing
        UI.Answer(Sub(f)
                      Dim edit As edit_form = CType(f, edit_form)
                      shown = edit.input_name.Text
                      edit.input_name.Text = "作業済み"
                      edit.task_status_finish.Checked = True
                      edit.Button1.PerformClick()
                  End Sub)
        UI.Run(Sub()
                   Dim form As main_form = Main()
                   form.task_active.Rows(0).Selected = True
                   form.編集ToolStripMenuItem.PerformClick()
                   Assert.Empty(Names(form.task_active))
                   Assert.Equal({"作業済み"}, Selected(form.task_finish))
               End Sub)
        Assert.Equal("作業", shown)
    End Sub

    <Fact>
    Public Sub EditMakesACategoryAndEnterKeepsOneRemark()
        AddTask("作業", Today.AddDays(-3), Today.AddDays(-2), comment:="メモ")
        ' メモ is already in the remark history, so the final count of 1 shows that the Enter save
        ' did not add it a second time.
        db.execSql("insert into comment_history_table(comment_value,comment_made_day)values('メモ',now())")
        db.execSql("update cat_table set cat_made_day = #" & Today.AddDays(-1) & "#")
        Dim category As Object = Nothing
        UI.Answer(Sub(f)
                      Dim edit As edit_form = CType(f, edit_form)
                      edit.Button4.PerformClick()
                      category = edit.input_category.SelectedItem
                      ' ChrW(Keys.Enter) is 13, the same Enter as in the other tests. Pressed in
                      ' the remark box, it saves the edit with the new category 私用 in task_cat.
                      UI.Press(edit.input_comment, ChrW(Keys.Enter))
                  End Sub,
                  Sub(f)
                      Dim add As add_cat = CType(f, add_cat)
                      add.cat_name.Text = "私用"
                      add.Button1.PerformClick()
                  End Sub)
        UI.Run(Sub()
                   Dim form As main_form = Main()
                   form.task_over.Rows(0).Selected = True
                   form.編集ToolStripMenuItem1.PerformClick()
                   ' The task ends two days back, so it stays in the overdue list and stays
                   ' selected.
                   Assert.Equal({"作業"}, Selected(form.task_over))
               End Sub)
        Assert.Equal("私用", category)
        Assert.Equal(1, Count("select count(*) from task_table where task_cat = '私用'"))
        Assert.Equal(1, Count("select count(*) from comment_history_table"))
    End Sub

    ''' <summary>
    ''' The active rows are 今日 then 明日, and the overdue rows are 先週 (-7 days) then 昨日 (-1), so each
    ''' Rows(0) picks the first of these.
    ''' </summary>
    <Fact>
    Public Sub CompleteFromTheMenusAndByDroppingOnTheFinishedList()
        AddTask("今日", Today, Today.AddDays(1))
        AddTask("昨日", Today.AddDays(-2), Today.AddDays(-1))
        AddTask("明日", Today, Today.AddDays(2))
        AddTask("先週", Today.AddDays(-9), Today.AddDays(-7))
        UI.Run(Sub()
                   Dim form As main_form = Main()
                   form.task_active.Rows(0).Selected = True
                   form.完了済みToolStripMenuItem.PerformClick()
                   Assert.Equal({"今日"}, Selected(form.task_finish))
                   form.task_over.Rows(0).Selected = True
                   form.完了ToolStripMenuItem.PerformClick()
                   Assert.Equal({"先週"}, Selected(form.task_finish))
                   ' The finished selection is cleared, so only the dropped task shows as selected
                   ' there.
                   form.task_finish.ClearSelection()
                   form.task_over.Rows(0).Selected = True
                   ' The drag data is Nothing, so the drop works on the rows selected in
                   ' task_over, here 昨日.
                   UI.Raise(form.task_finish, "OnDragDrop", New DragEventArgs(Nothing, 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move))
                   Assert.Equal({"明日"}, Names(form.task_active))
                   Assert.Empty(Names(form.task_over))
                   Assert.Equal({"昨日"}, Selected(form.task_finish))
               End Sub)
    End Sub

    <Fact>
    Public Sub DeleteAsksFirst()
        AddTask("残す", Today, Today.AddDays(1))
        AddTask("完了1", Today, Today, False)
        AddTask("完了2", Today, Today, False)
        AddTask("完了3", Today, Today, False)
        ' Cancel answers the first delete prompt, so 残す is kept. Ok answers the second prompt,
        ' which is for 2 tasks.
        UI.Answer(UI.Cancel, UI.Ok)
        UI.Run(Sub()
                   Dim form As main_form = Main()
                   form.task_active.Rows(0).Selected = True
                   form.削除ToolStripMenuItem.PerformClick()
                   Assert.Equal({"残す"}, Names(form.task_active))
                   form.task_finish.ClearSelection()
                   ' Opening is raised with nothing selected, then with rows 0 and 2 selected.
                   ' With two rows the menu is enabled but its first item is not.
                   UI.Raise(form.task_finish_context, "OnOpening", New System.ComponentModel.CancelEventArgs())
                   form.task_finish.Rows(0).Selected = True
                   form.task_finish.Rows(2).Selected = True
                   UI.Raise(form.task_finish_context, "OnOpening", New System.ComponentModel.CancelEventArgs())
                   Assert.True(form.task_finish_context.Enabled)
                   Assert.False(form.task_finish_context.Items(0).Enabled)
                   form.削除ToolStripMenuItem2.PerformClick()
                   ' Deleting rows 0 and 2 of 完了1, 完了2 and 完了3 leaves 完了2.
                   Assert.Equal({"完了2"}, Names(form.task_finish))
               End Sub)
        Assert.Equal({"1件のタスクを削除します。よろしいですか？", "2件のタスクを削除します。よろしいですか？"}, UI.Messages)
    End Sub

End Class
