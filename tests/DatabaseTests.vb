''' <summary>
''' Checks how tasks are split into the active, overdue and finished lists and how each list is
''' ordered. It also checks that a version 1 database is upgraded once, and that the program's Jet
''' SQL works: #…# dates, top, yes and now(). Each test seeds rows with AddTask or db.execSql, then
''' runs the main form or queries the tables.
''' </summary>
Public Class DatabaseTests
    Inherits ProgramTest

    ''' <summary>
    ''' The expected orders differ per list: active by start (今日1 starts at 08:00, 今日2 at 09:00),
    ''' overdue by end ascending, and finished with the newest end first. 今日2 ended 30 seconds after
    ''' midnight but stays active, and 昨日 ended yesterday at 23:00 but is overdue, so the lists
    ''' split by end day, not by end time.
    ''' </summary>
    <Fact>
    Public Sub ListsHoldTasksByEndDayInDateOrder()
        AddTask("今日2", Today.AddHours(9), Today.AddSeconds(30))
        AddTask("今日1", Today.AddHours(8), Today.AddDays(3))
        AddTask("昨日", Today.AddDays(-5), Today.AddDays(-1).AddHours(23))
        AddTask("一昨日", Today.AddDays(-2), Today.AddDays(-2).AddHours(10))
        AddTask("完了古", Today.AddDays(-9), Today.AddDays(-8), False)
        AddTask("完了新", Today.AddDays(-9), Today.AddDays(-3), False)
        UI.Run(Sub()
                   Dim form As main_form = Main()
                   Assert.Equal({"今日1", "今日2"}, Names(form.task_active))
                   Assert.Equal({"一昨日", "昨日"}, Names(form.task_over))
                   Assert.Equal({"完了新", "完了古"}, Names(form.task_finish))
                   Assert.Equal("期限切れのタスク (2件)", form.over_group.Text)
                   Assert.Equal("完了済みのタスク (2件)", form.finish_group.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' The run is expected to bring back both dropped columns, set db_version to 2 and leave only
    ''' the three default priorities, dropping 古い. The second run keeps 新しい (3 + 1 = 4 rows), so an
    ''' upgraded database is not upgraded again.
    ''' </summary>
    <Fact>
    Public Sub VersionOneDatabaseIsUpgradedOnce()
        db.execSql("alter table option_table drop column is_version_check")
        db.execSql("alter table option_table drop column password_text")
        db.execSql("update option_table set db_version = 1 where id = 1")
        db.execSql("insert into primary_table(primary_name,primary_value,primary_color)values('古い',5,'0')")
        UI.Run(Sub() Main().Close())
        Assert.Equal(2, Count("select db_version from option_table where id = 1"))
        Assert.Equal({"標準", "重要", "最重要"}, db.set_dataset("select primary_name from primary_table order by primary_value").Tables(0).Rows.Cast(Of DataRow)().Select(Function(r) r(0)).ToArray())
        Assert.Equal("", db.get_password("select password_text from option_table where id = 1"))

        db.execSql("insert into primary_table(primary_name,primary_value,primary_color)values('新しい',3,'0')")
        UI.Run(Sub() Main().Close())
        Assert.Equal(4, Count("select count(*) from primary_table"))
    End Sub

    ''' <summary>
    ''' start_day has seconds, so the read-back checks the whole yyyy-MM-dd HH:mm:ss round trip.
    ''' Task b ends exactly on the #…# bound and task a ends a day before it, so &gt;= counts b and
    ''' c. top 2 over 3 rows gives 2.
    ''' </summary>
    <Fact>
    Public Sub JetDialectRules()
        Dim start_day As New Date(2026, 3, 4, 5, 6, 7)
        AddTask("a", start_day, start_day.AddDays(1))
        AddTask("b", start_day, start_day.AddDays(2))
        AddTask("c", start_day, start_day.AddDays(3))
        Dim row As DataRow = db.set_dataset("select task_start_day from task_table").Tables(0).Rows(0)
        Assert.Equal(start_day, row(0))
        Assert.Equal(2, Count("select count(*) from task_table where task_end_day >= #" & start_day.AddDays(2) & "#"))
        Assert.Equal(2, db.set_dataset("select top 2 task_name from task_table order by task_end_day desc").Tables(0).Rows.Count)
        db.execSql("insert into task_history_table(task_name,task_made_day)values('a',now())")
        Dim made As Date = CDate(db.set_dataset("select task_made_day from task_history_table").Tables(0).Rows(0)(0))
        Assert.InRange(made, Now.AddMinutes(-1), Now)
    End Sub

End Class
