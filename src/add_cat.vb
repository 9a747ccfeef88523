Imports System.Text.RegularExpressions  'Regex.Replace stringで使用

''' <summary>
''' Dialog that creates a category, or refreshes the date of one that already exists, and then
''' closes.
''' </summary>
Public Class add_cat
    Dim dbObj As New db_connect
    Dim sb As New set_combo

    Dim sqlStr As String
    Dim cat_value As String

    ''' <summary>
    ''' Shows this dialog, then reloads the target category list newest first, so index 0 picks the
    ''' most recently made category.
    ''' </summary>
    Public Shared Sub add_and_select(ByVal target_combo As ComboBox)
        Dim addcatObj As New add_cat
        addcatObj.ShowDialog()
        target_combo.Items.Clear()
        addcatObj.sb.set_combo_box("select cat_name from cat_table order by cat_made_day desc", target_combo)
        target_combo.SelectedIndex = 0
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If cat_name.Text = "" Then
            MsgBox("カテゴリ名が空白です。")
            cat_name.Focus()
            Exit Sub
        End If

        ' Doubling single quotes keeps a name containing an apostrophe inside the SQL string
        ' literal. The existence check takes the name as typed.
        cat_value = Regex.Replace(cat_name.Text, "'", "''")
        sqlStr = "select * from cat_table where cat_name = '" & cat_value & "'"

        ' An existing name only has cat_made_day reset to now, so entering it again never adds a
        ' second row.
        If dbObj.is_exist_row(cat_name.Text, "cat") Then
            sqlStr = "update cat_table set cat_made_day = now() where cat_name = '" & cat_value & "'"
        Else
            sqlStr = "insert into cat_table(cat_name,cat_made_day)values('" & cat_value & "',now())"
        End If
        dbObj.execSql(sqlStr)
        Me.Close()
    End Sub

    Private Sub cat_name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cat_name.KeyPress

        ' Enter runs the same steps as the create button.
        If e.KeyChar = ControlChars.Cr Then

            If cat_name.Text = "" Then
                MsgBox("カテゴリ名が空白です。")
                cat_name.Focus()
                Exit Sub
            End If

            cat_value = Regex.Replace(cat_name.Text, "'", "''")
            sqlStr = "select * from cat_table where cat_name = '" & cat_value & "'"

            If dbObj.is_exist_row(cat_name.Text, "cat") Then
                sqlStr = "update cat_table set cat_made_day = now() where cat_name = '" & cat_value & "'"
            Else
                sqlStr = "insert into cat_table(cat_name,cat_made_day)values('" & cat_value & "',now())"
            End If
            dbObj.execSql(sqlStr)
            Me.Close()

        End If

    End Sub
End Class
