''' <summary>
''' Checks the program's start: the main form's first state, the password prompt repeating until the
''' right password is typed, and cancelling that prompt closing every open form.
''' </summary>
Public Class StartTests
    Inherits ProgramTest

    <Fact>
    Public Sub MainFormOpensWithItsLists()
        UI.Run(Sub()
                   Dim form As main_form = Main()
                   Assert.True(form.Visible)
                   Assert.Equal("現在進行中のタスク (0件)", form.active_group.Text)
                   Assert.Equal("タスク名", form.task_active.Columns(0).HeaderText)
                   Assert.Equal("未分類", form.search_cat.SelectedItem)
               End Sub)
    End Sub

    <Fact>
    Public Sub PasswordIsAskedUntilItIsRight()
        ' 'it''s' is the SQL quoting of it's, so the stored password holds an apostrophe that the
        ' typed text must match. The wrong try xx gives the single message asserted.
        db.execSql("update option_table set is_password = yes, password_text = 'it''s' where id = 1")
        UI.Answer(Sub(f)
                      Dim input As password_input = CType(f, password_input)
                      input.pass_text.Text = "xx"
                      input.Button1.PerformClick()
                      input.pass_text.Text = "it's"
                      input.Button1.PerformClick()
                  End Sub, UI.Ok)
        UI.Run(Sub() Assert.True(Main().Visible))
        Assert.Equal({"パスワードが違います"}, UI.Messages)
    End Sub

    <Fact>
    Public Sub CancelAtThePasswordClosesEveryForm()
        UI.Answer(Sub(f) CType(f, password_input).Button2.PerformClick())
        UI.Run(Sub()
                   ' version_form is shown first, so that cancelling the password prompt has
                   ' another open form to close.
                   Dim other As New version_form
                   other.Show()
                   Call New password_input().ShowDialog()
                   Assert.True(other.IsDisposed)
               End Sub)
    End Sub

End Class
