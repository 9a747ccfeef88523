Imports System.Net

Public Class VersionTests
    Inherits ProgramTest

    Private Shared Sub Latest(ByVal version As String)
        ' Writes the served file as version, comma and note, in the Shift_JIS encoding that Reset
        ' also uses.
        IO.File.WriteAllText(UI.LatestVersionFile, version & ",最新版", System.Text.Encoding.GetEncoding("Shift_JIS"))
    End Sub

    <Fact>
    Public Sub VersionFormShowsTheFourPartVersion()
        Dim shown As String = Nothing
        UI.Answer(Sub(f)
                      shown = CType(f, version_form).lb_version.Text
                      CType(f, version_form).Button1.PerformClick()
                  End Sub)
        UI.Run(Sub() Main().バージョン情報ToolStripMenuItem.PerformClick())
        Assert.Equal("Version : 2.0.0.0", shown)
    End Sub

    <Fact>
    Public Sub MenuCheckTellsNewerSameOrNoAnswer()
        Dim shown As New List(Of String)
        Dim answer As Action(Of Form) = Sub(f)
                                            Dim check As version_check = CType(f, version_check)
                                            shown.Add(check.lb_message.Text & "|" & check.b1.Text & "|" & check.b2.Visible)
                                            check.is_update_check.Checked = False
                                            check.b1.PerformClick()
                                        End Sub
        ' The three check dialogs answer the first three checks; the last check fails, so its
        ' error message box takes UI.Ok, which alone adds to UI.Messages.
        UI.Answer(answer, answer, answer, UI.Ok)
        UI.Run(Sub()
                   Dim form As main_form = Main()
                   Latest("2.0.0.1")
                   form.最新バージョンのチェックToolStripMenuItem.PerformClick()
                   Latest("2.0.0.0")
                   form.最新バージョンのチェックToolStripMenuItem.PerformClick()
                   ' An older published version gets the same answer as an equal one.
                   Latest("1.10.0.0")
                   form.最新バージョンのチェックToolStripMenuItem.PerformClick()
                   Dim proxy As IWebProxy = WebRequest.DefaultWebProxy
                   WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:1")
                   form.最新バージョンのチェックToolStripMenuItem.PerformClick()
                   WebRequest.DefaultWebProxy = proxy
               End Sub)
        Assert.Equal("シンプルなスケジュール帳（仮）の最新バージョンが公開されています。" & vbCrLf & vbCrLf & "Version: 2.0.0.0 → Version: 2.0.0.1" & vbCrLf & vbCrLf & "最新バージョンの取得をしますか？|いいえ|True", shown(0))
        Assert.Equal("最新のバージョンを使用しています。|OK|False", shown(1))
        Assert.Equal(shown(1), shown(2))
        Assert.StartsWith("最新バージョンのチェック中にエラーが発生しました", UI.Messages(0))
        ' Count returns the stored flag; 0 shows that unchecking the box in the dialog was saved.
        Assert.Equal(0, Count("select is_version_check from option_table where id = 1"))
    End Sub

    <Fact>
    Public Sub StartCheckShowsOnlyANewerVersionWhileItIsOn()
        Latest("1.10.0.0")
        ' With an older version published, starting and closing must open no dialog; any would
        ' land in UI.Unexpected.
        UI.Run(Sub() Main().Close())
        Assert.Empty(UI.Unexpected)
        Latest("2.0.0.1")
        Dim checked As Boolean
        UI.Answer(Sub(f)
                      Dim check As version_check = CType(f, version_check)
                      checked = check.is_update_check.Checked
                      check.is_update_check.Checked = False
                      ' b2 is shown only for a newer version; clicking it opens one message box,
                      ' answered by UI.Ok.
                      check.b2.PerformClick()
                  End Sub, UI.Ok)
        UI.Run(Sub() Main().Close())
        Assert.True(checked)
        Assert.Single(UI.Messages)
        Assert.Equal(0, Count("select is_version_check from option_table where id = 1"))
        ' With the check now off, starting again must open no dialog, which Dispose asserts
        ' through UI.Unexpected.
        UI.Run(Sub() Main().Close())
    End Sub

End Class
