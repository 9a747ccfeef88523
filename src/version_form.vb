Imports System
Imports System.Diagnostics

Public Class version_form

#Region " イベント"
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub version_form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim product_ver As New Version(Application.ProductVersion)
        ' Appends to the label's existing text, so the designer text acts as a prefix.
        lb_version.Text = lb_version.Text & product_ver.ToString

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        Dim urlStr As String
        urlStr = "http://www.schedule-tools.example/software/schedule-05/"

        ' Only Win32Exception is handled. Any other exception from Process.Start propagates.
        Try
            ' On a Win32Exception the message is shown and the about box stays open.
            Process.Start(urlStr)
        Catch exp1 As System.ComponentModel.Win32Exception When exp1.ErrorCode = -2147467259
            MessageBox.Show(exp1.Message)
        Catch exp2 As System.ComponentModel.Win32Exception
            ' Any other Win32Exception is handled the same way.
            MessageBox.Show(exp2.Message)
        End Try

    End Sub
#End Region
End Class
