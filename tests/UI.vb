' Test helper: runs the program's forms on one thread, as the program does (its default form
' instances belong to the thread that makes them), answers the dialogs that they open, lays a new
' database in the working folder, and serves the latest version through the version server
' stand-in that http_proxy names.
Imports System.Collections.Concurrent
Imports System.IO
Imports System.Reflection
Imports System.Threading

Public Class UI

    Private Shared ReadOnly work As New BlockingCollection(Of Action)
    Private Shared ReadOnly answers As New Queue(Of Action(Of Form))
    Private Shared ReadOnly seen As New HashSet(Of Form)
    Private Shared ReadOnly server As VersionServer
    ''' <summary>The texts of the dialogs that opened with no answer queued; each was closed.</summary>
    Public Shared ReadOnly Unexpected As New List(Of String)
    ''' <summary>The texts of the message boxes answered, in order.</summary>
    Public Shared ReadOnly Messages As New List(Of String)
    Public Shared ReadOnly LatestVersionFile As String

    Shared Sub New()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "elrovo-tests-" & Process.GetCurrentProcess().Id)
        Directory.CreateDirectory(Path.Combine(folder, "data"))
        Directory.SetCurrentDirectory(folder)
        LatestVersionFile = Path.GetFullPath("latest_version.txt")
        server = New VersionServer(New Uri(Environment.GetEnvironmentVariable("http_proxy")).Port, LatestVersionFile)
        Dim thread As New Thread(AddressOf Serve)
        thread.IsBackground = True
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
    End Sub

    ''' <summary>A new database from the schema, the dialogs of the last test disposed and none pending, and the given latest version.</summary>
    Public Shared Sub Reset(Optional ByVal latest As String = "2.0.0.0")
        File.Delete("data/schedule.mdb")
        Dim sqlite As New ProcessStartInfo("sqlite3", "data/schedule.mdb "".read " & Path.Combine(Path.GetDirectoryName(GetType(UI).Assembly.Location), "schedule.sql") & """")
        sqlite.UseShellExecute = False
        Process.Start(sqlite).WaitForExit()
        File.WriteAllText(LatestVersionFile, latest & ",", System.Text.Encoding.GetEncoding("Shift_JIS"))
        For Each f As Form In seen
            f.Dispose()
        Next
        seen.Clear()
        answers.Clear()
        Unexpected.Clear()
        Messages.Clear()
    End Sub

    ''' <summary>Runs the action on the forms' thread and waits for it.</summary>
    Public Shared Sub Run(ByVal action As Action)
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim()
        work.Add(Sub()
                     Try
                         action()
                         Application.DoEvents()
                     Catch ex As Exception
                         failure = ex
                     End Try
                     done.Set()
                 End Sub)
        If Not done.Wait(TimeSpan.FromSeconds(60)) Then Throw New TimeoutException("the forms did not answer")
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Each handler answers the next dialog that opens, in order.</summary>
    Public Shared Sub Answer(ByVal ParamArray handlers As Action(Of Form)())
        For Each handler As Action(Of Form) In handlers
            answers.Enqueue(handler)
        Next
    End Sub

    Public Shared ReadOnly Ok As Action(Of Form) = Sub(f) Close(f, DialogResult.OK)
    Public Shared ReadOnly Cancel As Action(Of Form) = Sub(f) Close(f, DialogResult.Cancel)

    Private Shared Sub Close(ByVal f As Form, ByVal result As DialogResult)
        Messages.Add(Text(f))
        f.DialogResult = result
    End Sub

    ''' <summary>A message box's text, or a form's title.</summary>
    Public Shared Function Text(ByVal f As Form) As String
        Dim field As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(field Is Nothing, f.Text, CStr(field.GetValue(f)))
    End Function

    ''' <summary>Raises an event as the user's action does, through the target's On method.</summary>
    Public Shared Sub Raise(ByVal target As Object, ByVal method As String, ByVal args As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {args.GetType()}, Nothing).Invoke(target, New Object() {args})
    End Sub

    Public Shared Sub Press(ByVal target As Control, ByVal key As Char)
        Raise(target, "OnKeyPress", New KeyPressEventArgs(key))
    End Sub

    Private Shared Sub Serve()
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, AddressOf Tick
        timer.Start()
        For Each action As Action In work.GetConsumingEnumerable()
            action()
        Next
    End Sub

    Private Shared Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Modal AndAlso f.Visible AndAlso seen.Add(f) Then
                Dim handler As Action(Of Form) = If(answers.Count > 0, answers.Dequeue(), Nothing)
                If handler Is Nothing Then
                    Unexpected.Add(Text(f))
                    handler = Sub(d) d.Close()
                End If
                f.BeginInvoke(handler, f)
            End If
        Next
    End Sub

End Class

''' <summary>Each test starts on a new database and ends with every form closed.</summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected ReadOnly db As db_connect

    Protected Sub New()
        UI.Run(Sub() UI.Reset())
        db = New db_connect
    End Sub

    ''' <summary>The main form, made as My.Application makes it, and shown.</summary>
    Protected Function Main() As main_form
        Dim form As main_form = Global.elrovo.My.MyProject.Forms.main_form
        form.Show()
        Return form
    End Function

    ''' <summary>Adds a task as Input_form writes one: text as parameters, dates quoted in the current culture.</summary>
    Protected Sub AddTask(ByVal name As String, ByVal start_day As Date, ByVal end_day As Date, Optional ByVal active As Boolean = True, Optional ByVal category As String = "未分類", Optional ByVal comment As String = "")
        db.execSql("insert into task_table(task_name,task_cat,task_primary,task_start_day,task_end_day,task_comment,task_is_active)values(?,?,'標準','" & start_day & "','" & end_day & "',?," & active & ")", name, category, comment)
    End Sub

    Protected Shared Function Names(ByVal grid As DataGridView) As String()
        Return grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)).ToArray()
    End Function

    Protected Shared Function Selected(ByVal grid As DataGridView) As String()
        Return grid.SelectedRows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)).ToArray()
    End Function

    Protected Function Count(ByVal sql As String) As Integer
        Return db.get_task_id(sql)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        UI.Run(Sub()
                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                       f.Close()
                   Next
               End Sub)
        Assert.Empty(UI.Unexpected)
    End Sub

End Class
