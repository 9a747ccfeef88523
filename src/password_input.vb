' Gates entry with a password prompt. The typed text is compared with the single stored password
' read from the options row with id 1. A match closes the form, and cancelling quits the
' application.
Imports System

Public Class password_input
    Dim sqlStr As String
    Dim dbObj As New db_connect
#Region " イベント"
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Ends the whole application, not only this form.
        Application.Exit()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim correct_pass As String
        Dim input_pass As String

        ' The options page stores the password as typed, so it is compared as typed.
        input_pass = pass_text.Text

        sqlStr = "select password_text from option_table where id = 1"

        correct_pass = dbObj.get_password(sqlStr)

        ' On a mismatch the form stays open for another try, so only a matching password closes
        ' it.
        If input_pass <> correct_pass Then
            MsgBox("パスワードが違います")
        Else
            Me.Close()
        End If

    End Sub

    Private Sub password_input_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Brings the prompt to the foreground as soon as it loads.
        Me.Activate()
    End Sub
#End Region

End Class
