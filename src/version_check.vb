' Shows and saves the update-check setting. On load it reads the flag from the options row with id
' 1 into a checkbox. Either button writes the checkbox back before closing, and one of them also
' opens the product web page in the default browser. The dbObj and sql_str fields are shared by
' the handlers.
Imports System
Imports System.Diagnostics

Public Class version_check
    Dim dbObj As New db_connect
    Dim sql_str As String
    Dim is_version_check As Integer
#Region " イベント"
    Private Sub version_check_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'アイコンのセット
        PictureBox1.Image = System.Drawing.SystemIcons.Information.ToBitmap

        sql_str = "select is_version_check from option_table where id = 1"
        is_version_check = dbObj.get_version_check_state(sql_str)

        ' Only a stored 1 ticks the box; any other number, such as 0, leaves it unticked.
        If is_version_check = 1 Then
            is_update_check.Checked = True
        Else
            is_update_check.Checked = False
        End If

    End Sub

    Private Sub b2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b2.Click
        Dim urlStr As String

        ' Saves the setting before launching the browser, so it is kept even if the page fails to
        ' open.
        update_version_check()

        urlStr = "http://www.schedule-tools.example/software/schedule-05/"

        ' If the browser cannot be started, only the error message is shown, and the dialog still
        ' closes afterwards.
        Try
            Process.Start(urlStr)
        Catch exp1 As System.ComponentModel.Win32Exception When exp1.ErrorCode = -2147467259
            MessageBox.Show(exp1.Message)
        Catch exp2 As System.ComponentModel.Win32Exception
            MessageBox.Show(exp2.Message)
        End Try

        Me.Close()

    End Sub

    Private Sub b1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b1.Click

        update_version_check()
        Me.Close()

    End Sub

#End Region
    ''' <summary>
    ''' Turns the checkbox into 0 or 1, the same encoding the load handler reads. The update has no
    ''' id filter, so it applies to every row of option_table, including id 1.
    ''' </summary>
    Private Sub update_version_check()
        Dim pv As Integer
        If is_update_check.Checked = True Then
            pv = 1
        Else
            pv = 0
        End If
        sql_str = "update option_table set is_version_check = " & pv
        dbObj.execSql(sql_str)
    End Sub


End Class
