' Stand-in for the Access/Jet OLE DB provider, which cannot be had here. It opens the connection
' string's Data Source file as an SQLite database through Mono.Data.Sqlite and hands on the
' program's SQL after turning Jet's dialect into SQLite's. The database password in the
' connection string is not applied.
Imports System.Data
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace OleDb

    Public Class OleDbConnection
        Friend ReadOnly sqlite As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            sqlite = New SqliteConnection("Data Source=" & Regex.Match(connectionString, "Data Source=([^;]*)").Groups(1).Value)
        End Sub

        Public Function CreateCommand() As OleDbCommand
            Return New OleDbCommand(Me)
        End Function

        Public Sub Open()
            sqlite.Open()
        End Sub

        Public Sub Close()
            sqlite.Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Private ReadOnly connection As OleDbConnection
        Public Property CommandText As String
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Friend Sub New(ByVal connection As OleDbConnection)
            Me.connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Using command As SqliteCommand = Jet.ToSqlite(CommandText, connection, Parameters.values)
                Return command.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteScalar() As Object
            Using command As SqliteCommand = Jet.ToSqlite(CommandText, connection, Parameters.values)
                Return command.ExecuteScalar()
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>The values of a command's ? placeholders, in their order in the SQL.</summary>
    Public Class OleDbParameterCollection
        Friend ReadOnly values As New List(Of Object)

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            values.Add(value)
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable

        Private ReadOnly adapter As SqliteDataAdapter

        Public Sub New(ByVal selectCommandText As String, ByVal connection As OleDbConnection)
            adapter = New SqliteDataAdapter(Jet.ToSqlite(selectCommandText, connection, New List(Of Object)))
        End Sub

        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Return adapter.Fill(dataSet)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            adapter.SelectCommand.Dispose()
            adapter.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' Jet's dialect as the program writes it, turned into SQLite's. Dates are stored as
    ''' "yyyy-MM-dd HH:mm:ss" in columns declared datetime, so that comparing and ordering them as
    ''' text is right and they read back as Date. A bit (Yes/No) column is never null, as in Jet.
    ''' </summary>
    Friend Module Jet

        Private ReadOnly insert As New Regex("^\s*insert\s+into\s+\w+\s*\(([^)]*)\)\s*values\s*\((.*)\)\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        Private ReadOnly value As New Regex("'(?:[^']|'')*'|[^,'\s][^,]*")
        Private ReadOnly token As New Regex("(\w+_day\s*=\s*)'((?:[^']|'')*)'|'(?:[^']|'')*'|#([^#]*)#|\bselect\s+top\s+(\d+)\b|\?|\bnow\(\)|\b(?:true|yes|false|no|counter|string|bit)\b", RegexOptions.IgnoreCase)

        Function ToSqlite(ByVal sql As String, ByVal connection As OleDbConnection, ByVal parameterValues As List(Of Object)) As SqliteCommand
            Dim command As New SqliteCommand(connection.sqlite)
            Dim limit As String = ""
            Dim given As Integer = 0

            ' A quoted value given to a *_day column is a date in the current culture.
            Dim m As Match = insert.Match(sql)
            If m.Success Then
                Dim columns As String() = m.Groups(1).Value.Split(","c)
                Dim values As MatchCollection = value.Matches(m.Groups(2).Value)
                Dim list As New List(Of String)
                For i As Integer = 0 To values.Count - 1
                    If columns(i).Trim().EndsWith("_day", StringComparison.OrdinalIgnoreCase) And values(i).Value.StartsWith("'") Then
                        list.Add(AddDate(command, values(i).Value.Substring(1, values(i).Value.Length - 2)))
                    Else
                        list.Add(values(i).Value.TrimEnd())
                    End If
                Next
                sql = sql.Substring(0, m.Groups(2).Index) & String.Join(",", list) & sql.Substring(m.Groups(2).Index + m.Groups(2).Length)
            End If

            sql = token.Replace(sql,
                Function(t As Match) As String
                    If t.Groups(1).Success Then Return t.Groups(1).Value & AddDate(command, t.Groups(2).Value)
                    If t.Groups(3).Success Then Return AddDate(command, t.Groups(3).Value)
                    If t.Groups(4).Success Then
                        limit = " limit " & t.Groups(4).Value
                        Return "select"
                    End If
                    Select Case t.Value.ToLowerInvariant()
                        Case "?"
                            given += 1
                            Return AddValue(command, parameterValues(given - 1))
                        Case "now()" : Return "datetime('now','localtime')"
                        Case "true", "yes" : Return "1"
                        Case "false", "no" : Return "0"
                        Case "counter" : Return "integer"
                        Case "string" : Return "text"
                        Case "bit" : Return "bit not null default 0"
                    End Select
                    Return t.Value
                End Function)

            command.CommandText = sql & limit
            Return command
        End Function

        Private Function AddDate(ByVal command As SqliteCommand, ByVal text As String) As String
            Return AddValue(command, Date.Parse(text.Replace("''", "'"), CultureInfo.CurrentCulture).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture))
        End Function

        Private Function AddValue(ByVal command As SqliteCommand, ByVal value As Object) As String
            Dim name As String = "@p" & command.Parameters.Count
            command.Parameters.AddWithValue(name, value)
            Return name
        End Function

    End Module

End Namespace
