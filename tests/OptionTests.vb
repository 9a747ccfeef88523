''' <summary>
''' Drives the options form from the main form's menu. It adds and deletes categories and
''' priorities, shows and deletes the task and remark histories, sets and clears the password, and
''' backs up the database file. Options, Choose and Opening wrap the steps that the tests repeat.
''' Results are read from the form inside its handler or from the tables afterwards.
''' </summary>
Public Class OptionTests
    Inherits ProgramTest

    ''' <summary>
    ''' The handlers go to UI.Answer before the menu click that opens the options form. Each test's
    ''' first handler casts its form to option_fom and picks a page by its node index in
    ''' option_tree.
    ''' </summary>
    Private Sub Options(ByVal ParamArray handlers As Action(Of Form)())
        UI.Answer(handlers)
        UI.Run(Sub() Main().オプションToolStripMenuItem.PerformClick())
    End Sub

    ''' <summary>Selects the row of that name alone, as a right click does, and gives the row's menu.</summary>
    Private Shared Function Choose(ByVal grid As DataGridView, ByVal name As String, ByVal menu As ContextMenuStrip) As ContextMenuStrip
        ' The selection is cleared first, so the menu sees this row alone. First throws if no
        ' row's first cell holds that name. Returning the menu lets the call nest inside Opening.
        grid.ClearSelection()
        grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value) = name).Selected = True
        Return menu
    End Function

    Private Shared Function Opening(ByVal menu As ContextMenuStrip) As Boolean
        ' The result is the menu's Enabled after its OnOpening has run, which shows whether the
        ' current selection allows the menu.
        UI.Raise(menu, "OnOpening", New ComponentModel.CancelEventArgs())
        Return menu.Enabled
    End Function

    <Fact>
    Public Sub CategoriesAreAddedAndDeletedButNotTheDefaultOne()
        db.execSql("update cat_table set cat_made_day = #" & Today.AddDays(-1) & "#")
        Dim categories As String() = Nothing
        Dim default_menu As Boolean, other_menu As Boolean
        Options(Sub(f)
                    Dim opt As option_fom = CType(f, option_fom)
                    opt.option_tree.SelectedNode = opt.option_tree.Nodes(0)
                    ' The first click comes before any name is typed and gives the blank-name
                    ' message, the first entry in UI.Messages. The next two clicks add 趣味 and
                    ' 削除予定.
                    opt.Button2.PerformClick()
                    opt.cat_name.Text = "趣味"
                    opt.Button2.PerformClick()
                    opt.cat_name.Text = "削除予定"
                    opt.Button2.PerformClick()
                    ' The default category 未分類 must leave its menu disabled. 削除予定 enables the menu
                    ' and is then deleted after the one-category confirmation.
                    default_menu = Opening(Choose(opt.cat_grid, "未分類", opt.cat_context))
                    other_menu = Opening(Choose(opt.cat_grid, "削除予定", opt.cat_context))
                    opt.削除ToolStripMenuItem1.PerformClick()
                    categories = Names(opt.cat_grid)
                    opt.Button1.PerformClick()
                End Sub, UI.Ok, UI.Ok)
        Assert.False(default_menu)
        Assert.True(other_menu)
        ' The three categories after the adds, less 削除予定, leave 未分類 and 趣味.
        Assert.Equal(2, categories.Length)
        Assert.Contains("趣味", categories)
        Assert.Equal({"カテゴリ名が空白です。", "1件のカテゴリを削除します。よろしいですか？"}, UI.Messages)
    End Sub

    <Fact>
    Public Sub PrioritiesAreAddedWithTheirColourAndDeleted()
        Dim all_menu As Boolean
        Options(Sub(f)
                    Dim opt As option_fom = CType(f, option_fom)
                    opt.option_tree.SelectedNode = opt.option_tree.Nodes(2)
                    ' This first click comes with no name and gives the blank-name message. The
                    ' second click follows the name, value and Button3 steps.
                    opt.primary_bt.PerformClick()
                    opt.primary_name.Text = "低"
                    opt.primary_value.SelectedIndex = 1
                    opt.Button3.PerformClick()
                    opt.primary_bt.PerformClick()
                    opt.primary_grid.SelectAll()
                    ' With every row selected, the priority menu is expected to be disabled. The
                    ' next Opening result is thrown away; it is raised only so the menu reflects
                    ' 標準 alone before the delete.
                    all_menu = Opening(opt.primary_context)
                    Opening(Choose(opt.primary_grid, "標準", opt.primary_context))
                    opt.削除ToolStripMenuItem2.PerformClick()
                    opt.Button1.PerformClick()
                End Sub, UI.Ok, UI.Ok, UI.Ok)
        Assert.False(all_menu)
        Assert.Equal("重要度名が空白です。", UI.Messages(0))
        ' The stored colour comes back as text and is turned into an Integer, which is expected to
        ' equal Color.Black's ARGB value.
        Assert.Equal(Color.Black.ToArgb(), CInt(db.get_password("select primary_color from primary_table where primary_name = '低'")))
        ' The three default priorities plus 低 make 4, and deleting 標準 leaves 3.
        Assert.Equal(3, Count("select count(*) from primary_table"))
        Assert.Equal(0, Count("select count(*) from primary_table where primary_name = '標準'"))
    End Sub

    <Fact>
    Public Sub HistoriesAreShownAndDeleted()
        db.execSql("insert into task_history_table(task_name,task_made_day)values('名前',now())")
        db.execSql("insert into comment_history_table(comment_value,comment_made_day)values('備考',now())")
        Dim shown As New List(Of String)
        Options(Sub(f)
                    Dim opt As option_fom = CType(f, option_fom)
                    ' Each child page under the second node is visited in turn, task names first,
                    ' then remarks. On each page the single history row is read, selected and
                    ' deleted, and the row count after the delete, 0, is recorded.
                    For Each node As TreeNode In opt.option_tree.Nodes(1).Nodes
                        opt.option_tree.SelectedNode = node
                        shown.AddRange(Names(opt.history_grid))
                        opt.history_grid.Rows(0).Selected = True
                        opt.削除ToolStripMenuItem.PerformClick()
                        shown.Add(opt.history_grid.Rows.Count.ToString())
                    Next
                    opt.Button1.PerformClick()
                End Sub, UI.Ok, UI.Ok)
        Assert.Equal({"名前", "0", "備考", "0"}, shown)
    End Sub

    <Fact>
    Public Sub PasswordIsSetShownAgainAndCleared()
        Dim shown As String = Nothing
        Dim password_page As Action(Of Form) = Sub(f)
                                                   Dim opt As option_fom = CType(f, option_fom)
                                                   opt.option_tree.SelectedNode = opt.option_tree.Nodes(3)
                                               End Sub
        Options(Sub(f)
                    password_page(f)
                    Dim opt As option_fom = CType(f, option_fom)
                    opt.use_pass.Checked = True
                    opt.pass_text.Text = "a"
                    opt.pass_text_re.Text = "b"
                    ' Three tries are made: a and b differ, then both are empty, then abc twice.
                    ' Each gives its message in the order asserted at the end.
                    opt.Button4.PerformClick()
                    opt.pass_text.Text = ""
                    opt.pass_text_re.Text = ""
                    opt.Button4.PerformClick()
                    opt.pass_text.Text = "abc"
                    opt.pass_text_re.Text = "abc"
                    opt.Button4.PerformClick()
                    opt.Button1.PerformClick()
                End Sub, UI.Ok, UI.Ok, UI.Ok)
        Assert.True(db.is_use_password("select is_password from option_table where id = 1"))
        Options(Sub(f)
                    password_page(f)
                    Dim opt As option_fom = CType(f, option_fom)
                    ' shown stays Nothing unless the reopened form has use_pass checked, so the
                    ' later equality also checks that the setting was kept.
                    If opt.use_pass.Checked Then shown = opt.pass_text.Text
                    opt.none_pass.Checked = True
                    opt.Button4.PerformClick()
                    opt.Button1.PerformClick()
                End Sub, UI.Ok, UI.Ok)
        Assert.Equal("abc", shown)
        Assert.False(db.is_use_password("select is_password from option_table where id = 1"))
        Assert.Equal({"パスワードとパスワード確認が一致しません", "パスワードが空白です", "パスワードを設定しました。", "パスワードを無しに設定しました。"}, UI.Messages)
    End Sub

    <Fact>
    Public Sub BackupCopiesTheDatabaseToTheChosenFile()
        AddTask("控え", Today, Today.AddDays(1))
        Dim backup As String = IO.Path.GetFullPath("backup.mdb")
        ' Deleting first stops an older backup from passing the check; File.Delete does not throw
        ' when the file is missing.
        IO.File.Delete(backup)
        ' The handler finds the controls by their text: the combo box holding schedule.mdb gets
        ' the full path, then Save is clicked.
        UI.Answer(Sub(f)
                      Dim all As Control() = f.Controls.Cast(Of Control)().ToArray()
                      all.OfType(Of ComboBox)().First(Function(c) c.Text = "schedule.mdb").Text = backup
                      all.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
                  End Sub)
        UI.Run(Sub() Main().バックアップToolStripMenuItem.PerformClick())
        ' The copy is opened directly through OleDbConnection, which keeps only the Data Source
        ' part of the string.
        Dim copy As New OleDb.OleDbDataAdapter("select task_name from task_table", New OleDb.OleDbConnection("Data Source=" & backup))
        Dim tasks As New DataSet
        copy.Fill(tasks)
        Assert.Equal("控え", tasks.Tables(0).Rows(0)(0))
    End Sub

End Class
