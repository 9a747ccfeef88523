''' <summary>
''' Checks that the main form reloads its task lists from the database on the refresh menu and on
''' each timer tick, and that exiting stores size, place and column order in option_table for the
''' next start.
''' </summary>
Public Class WindowTests
    Inherits ProgramTest

    <Fact>
    Public Sub RefreshAndTimerReloadTheLists()
        UI.Run(Sub()
                   Dim form As main_form = Main()
                   AddTask("追加", Today, Today.AddDays(1))
                   form.一覧を更新ToolStripMenuItem.PerformClick()
                   Assert.Equal("現在進行中のタスク (1件)", form.active_group.Text)
                   db.execSql("update task_table set task_is_active = false")
                   ' OnTick is raised directly, so the reload runs without waiting for the timer's
                   ' interval.
                   UI.Raise(form.Timer1, "OnTick", EventArgs.Empty)
                   Assert.Equal("完了済みのタスク (1件)", form.finish_group.Text)
                   Assert.Equal(Format(Date.Now, "yyyy/MM/dd HH:mm"), form.lb_now.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub SizePlaceAndColumnOrderAreKeptForTheNextStart()
        UI.Run(Sub()
                   Dim form As main_form = Main()
                   form.Size = New Size(900, 620)
                   form.Location = New Point(40, 30)
                   form.終了ToolStripMenuItem.PerformClick()
               End Sub)
        Dim saved As Object() = db.set_dataset("select end_size_height,end_size_width,end_position_x,end_position_y,col_active_0,col_active_5 from option_table where id = 1").Tables(0).Rows(0).ItemArray
        ' The stored numbers come back as Long, so the expected values carry L to compare equal;
        ' columns 0 and 5 keep their own places.
        Assert.Equal(New Object() {620L, 900L, 40L, 30L, 0L, 5L}, saved)
        UI.Run(Sub() Assert.Equal(New Size(900, 620), Main().Size))
    End Sub

End Class
