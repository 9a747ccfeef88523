''' <summary>
''' Exercises the main form's search tab: filtering by state, by category and by period. It also
''' checks the colours of result rows and that the results are run again after tasks in them are
''' completed or deleted. Search sets every filter on each call, so one call's choices do not carry
''' over to the next.
''' </summary>
Public Class SearchTests
    Inherits ProgramTest

    ''' <summary>
    ''' A filter is switched on only when its argument is given. from_day and to_day go together,
    ''' because to_day.Value throws when from_day has a value and to_day does not.
    ''' </summary>
    Private Shared Function Search(ByVal form As main_form, ByVal state As RadioButton, ByVal category As String, ByVal from_day As Date?, ByVal to_day As Date?) As String()
        form.TabControl1.SelectedTab = form.TabPage2
        state.Checked = True
        form.search_ch_cat.Checked = category IsNot Nothing
        If category IsNot Nothing Then form.search_cat.SelectedItem = category
        form.search_ch_range.Checked = from_day.HasValue
        If from_day.HasValue Then
            form.search_start_day.Value = from_day.Value
            form.search_end_day.Value = to_day.Value
        End If
        form.search_task_bt.PerformClick()
        Return Names(form.task_search)
    End Function

    <Fact>
    Public Sub SearchByStateCategoryAndPeriod()
        AddTask("来週", Today.AddDays(7), Today.AddDays(8), category:="仕事")
        AddTask("今日", Today, Today.AddDays(1).AddSeconds(-1))
        AddTask("期限切れ", Today.AddDays(-3).AddHours(9), Today.AddDays(-2).AddHours(18), category:="仕事")
        AddTask("完了", Today.AddDays(-5), Today.AddDays(-4), False, "仕事")
        db.execSql("insert into cat_table(cat_name,cat_made_day)values('仕事',now())")
        UI.Run(Sub()
                   Dim form As main_form = Main()
                   ' Results come in start order: 完了 (-5 days), 期限切れ (-3), 今日 (0), 来週 (+7).
                   Assert.Equal({"今日", "来週"}, Search(form, form.search_rd_active, Nothing, Nothing, Nothing))
                   Assert.Equal("検索結果 (2件)", form.search_grid_group.Text)
                   Assert.Equal({"期限切れ"}, Search(form, form.search_rd_over, Nothing, Nothing, Nothing))
                   Assert.Equal({"完了"}, Search(form, form.search_rd_finished, Nothing, Nothing, Nothing))
                   Assert.Equal({"完了", "期限切れ", "来週"}, Search(form, form.search_rd_all, "仕事", Nothing, Nothing))
                   ' The window from 6 days back to tomorrow holds 完了, 期限切れ and 今日. It leaves out
                   ' 来週, which starts in 7 days.
                   Assert.Equal({"完了", "期限切れ", "今日"}, Search(form, form.search_rd_all, Nothing, Today.AddDays(-6), Today.AddDays(1)))
                   Assert.Equal({"完了", "期限切れ"}, Search(form, form.search_rd_all, "仕事", Today.AddDays(-6), Today.AddDays(1)))
                   ' This window, from 12:00 three days back to 12:00 two days back, lies inside
                   ' 期限切れ's span of 09:00 to 18:00 and still finds it. So a task need not start or
                   ' end inside the window.
                   Assert.Equal({"期限切れ"}, Search(form, form.search_rd_all, "仕事", Today.AddDays(-3).AddHours(12), Today.AddDays(-2).AddHours(12)))

                   ' The rows map as 0 完了, 1 期限切れ, 2 今日, 3 来週. The finished row has grey text, the
                   ' overdue row has a red first cell, and row 3's background differs from row
                   ' 2's.
                   Search(form, form.search_rd_all, Nothing, Nothing, Nothing)
                   Dim rows As DataGridViewRowCollection = form.task_search.Rows
                   Assert.Equal(Color.DarkGray, rows(0).DefaultCellStyle.ForeColor)
                   Assert.Equal(Color.Red, rows(1).Cells(0).Style.ForeColor)
                   Assert.Equal(Color.WhiteSmoke, rows(3).DefaultCellStyle.BackColor)
                   Assert.NotEqual(Color.WhiteSmoke, rows(2).DefaultCellStyle.BackColor)
               End Sub)
    End Sub

    ''' <summary>
    ''' Cancel, Ok, Ok match the two completions and the delete. The cancelled first completion
    ''' leaves all three results, and UI.Messages(0) is that cancelled prompt for 2 tasks.
    ''' </summary>
    <Fact>
    Public Sub ResultsRunTheSearchAgainAfterCompleteAndDelete()
        AddTask("一", Today, Today.AddDays(1))
        AddTask("二", Today, Today.AddDays(2))
        AddTask("三", Today, Today.AddDays(3))
        UI.Answer(UI.Cancel, UI.Ok, UI.Ok)
        UI.Run(Sub()
                   Dim form As main_form = Main()
                   Search(form, form.search_rd_active, Nothing, Nothing, Nothing)
                   ' Opening is raised once with only the search's own selection, and again after
                   ' rows 0 and 1 are selected. After the second raise the menu must be enabled.
                   UI.Raise(form.task_search_context, "OnOpening", New System.ComponentModel.CancelEventArgs())
                   form.task_search.Rows(0).Selected = True
                   form.task_search.Rows(1).Selected = True
                   UI.Raise(form.task_search_context, "OnOpening", New System.ComponentModel.CancelEventArgs())
                   Assert.True(form.task_search_context.Enabled)
                   form.完了ToolStripMenuItem1.PerformClick()
                   Assert.Equal({"一", "二", "三"}, Names(form.task_search))
                   form.task_search.Rows(0).Selected = True
                   form.task_search.Rows(1).Selected = True
                   form.完了ToolStripMenuItem1.PerformClick()
                   Assert.Equal({"三"}, Names(form.task_search))
                   ' The finished list puts 二 (ends in 2 days) before 一 (ends in 1 day), newest
                   ' end first. Deleting 三 also empties the active list, so both the results and
                   ' the main lists are refreshed.
                   Assert.Equal({"二", "一"}, Names(form.task_finish))
                   form.task_search.Rows(0).Selected = True
                   form.削除ToolStripMenuItem3.PerformClick()
                   Assert.Empty(Names(form.task_search))
                   Assert.Empty(Names(form.task_active))
               End Sub)
        Assert.Equal("2件のタスクを完了済みにします。よろしいですか？", UI.Messages(0))
    End Sub

End Class
