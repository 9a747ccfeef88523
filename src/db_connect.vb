' Runs SQL against an Access database, schedule.mdb, reached over one shared OLE DB connection.
' Each scalar helper creates a command on cn, opens the connection, reads ExecuteScalar, closes it
' and disposes the command, so no call may start while cn is still open. The dataset and grid
' helpers leave opening to the adapter's Fill. Only execSql and is_exist_row pass values as
' parameters; the other methods run the SQL text exactly as given.
Imports System.Data.Oledb

Public Class db_connect
    '接続文字列一覧（OLE接続）
    'cn = new OleDb.OleDbConnection("ProviderにMicrosoft.Jet.OLEDB.4.0を
    ' 指定し、Driver（データベース)にAccess実体のパスを指定")

    '暗号化
    Public path_str As String = IO.Path.GetFullPath("./data/")

    ''' <summary>
    ''' Built when the object is created, so the file is looked for in the data folder under the
    ''' working directory at that moment.
    ''' </summary>
    Public cn As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & path_str & "schedule.mdb;User ID=Admin;Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

    Public da As OleDb.OleDbDataAdapter
    Public ds As DataSet
    ''' <summary>
    ''' Shared by every method and replaced on each call.
    ''' </summary>
    Dim commandCn As OleDb.OleDbCommand
    Dim sqlStr As String

    ''' <summary>
    ''' Each call opens and closes the shared connection, so cn must be closed on entry or Open
    ''' throws. values fill the statement's ? placeholders in order.
    ''' </summary>
    Sub execSql(ByVal sqlStr As String, ByVal ParamArray values() As Object)
        commandCn = cn.CreateCommand()
        commandCn.CommandText = sqlStr
        ' OLE DB binds by position, so the values must come in the order of the placeholders; with
        ' no values the SQL runs as written.
        For Each value As Object In values
            commandCn.Parameters.AddWithValue("?", value)
        Next

        cn.Open()
        ' Finally closes cn even when the statement throws, so the next call can open it again.
        Try
            commandCn.ExecuteNonQuery()
        Finally
            cn.Close()
        End Try
        commandCn.Dispose()

    End Sub

    Function get_category_id(ByVal sqlStr As String) As Integer
        commandCn = cn.CreateCommand()
        commandCn.CommandText = sqlStr

        cn.Open()
        ' ExecuteScalar gives the first column of the first row, or Nothing when there are no
        ' rows, which converts to 0; the value must fit in Int16 or Convert throws.
        Dim id As Integer = Convert.ToInt16(commandCn.ExecuteScalar)
        cn.Close()
        commandCn.Dispose()
        get_category_id = id
    End Function

    '設定したSQLに沿う表（データセット）を返す （datagrid,combobox用）
    Function set_dataset(ByVal sqlStr As String) As DataSet
        ds = New DataSet
        da = New OleDb.OleDbDataAdapter(sqlStr, cn)
        ' Fill opens the closed connection itself and closes it again afterwards.
        da.Fill(ds)
        set_dataset = ds
    End Function

    Function get_task_id(ByVal sqlStr As String) As Integer
        commandCn = cn.CreateCommand()
        commandCn.CommandText = sqlStr

        cn.Open()
        Dim id As Integer = Convert.ToInt16(commandCn.ExecuteScalar)
        cn.Close()
        commandCn.Dispose()
        get_task_id = id
    End Function

    Function get_version_check_state(ByVal sqlStr As String) As Integer
        commandCn = cn.CreateCommand()
        commandCn.CommandText = sqlStr

        cn.Open()
        Dim state As Integer
        state = Convert.ToInt32(commandCn.ExecuteScalar)
        cn.Close()
        commandCn.Dispose()
        get_version_check_state = state
    End Function

    '設定したSQLを実行し、取得データをターゲットのデータグリッドに設定する
    Sub setDatagrid(ByVal sqlStr As String, ByVal targetDg As DataGridView)
        ds = New DataSet
        da = New OleDb.OleDbDataAdapter(sqlStr, cn)
        da.Fill(ds)
        ' The grid is bound to the first table the query returns.
        targetDg.DataSource = ds.Tables(0)
        da.Dispose()
        ds.Dispose()
    End Sub

    ''' <summary>
    ''' Any target_table other than "task" or "cat" queries comment_history_table. target_name is
    ''' given as a parameter, so it is the text as typed.
    ''' </summary>
    Function is_exist_row(ByVal target_name As String, ByVal target_table As String) As Boolean
        Dim row_count As Integer = 0

        If target_table = "task" Then
            sqlStr = "select * from task_history_table where task_name = ?"
        ElseIf target_table = "cat" Then
            sqlStr = "select * from cat_table where cat_name = ?"
        Else
            sqlStr = "select * from comment_history_table where comment_value = ?"
        End If
        commandCn = cn.CreateCommand()
        commandCn.CommandText = sqlStr
        commandCn.Parameters.AddWithValue("?", target_name)

        cn.Open()
        ' With no matching row, Nothing converts to 0, so the method returns False.
        row_count = Convert.ToInt16(commandCn.ExecuteScalar)
        cn.Close()
        commandCn.Dispose()

        If row_count > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    Sub change_to_finish(ByVal target_id As Integer)
        ' target_id is an Integer, so only digits are joined into the SQL.
        sqlStr = "update task_table set task_is_active = false where task_id = " & target_id
        execSql(sqlStr)

    End Sub

    Function is_use_password(ByVal sqlStr As String) As Boolean
        commandCn = cn.CreateCommand()
        commandCn.CommandText = sqlStr

        cn.Open()
        ' No row gives Nothing, which converts to False.
        Dim result As Boolean = Convert.ToBoolean(commandCn.ExecuteScalar)
        cn.Close()
        commandCn.Dispose()
        is_use_password = result
    End Function

    Function get_password(ByVal sqlStr As String) As String
        commandCn = cn.CreateCommand()
        commandCn.CommandText = sqlStr

        cn.Open()
        ' No row gives Nothing, which converts to an empty string.
        Dim password As String = Convert.ToString(commandCn.ExecuteScalar)
        cn.Close()
        commandCn.Dispose()
        get_password = password
    End Function

End Class
