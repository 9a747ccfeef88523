' Stand-in for the program's version server, which cannot be had here. It listens on 127.0.0.1
' only and answers GET /download/elrovo_latest_version.txt, asked directly or as an HTTP proxy
' (the program reaches it through http_proxy), with the bytes of the file whose path it is given,
' read anew at each request; any other path gets 404.
' Use: mono version_server.exe PORT FILE
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Class VersionServer

    Private ReadOnly listener As TcpListener
    Private ReadOnly file As String

    Public Sub New(ByVal port As Integer, ByVal file As String)
        Me.file = file
        listener = New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Dim thread As New Threading.Thread(AddressOf Serve)
        thread.IsBackground = True
        thread.Start()
    End Sub

    Public Sub [Stop]()
        listener.Stop()
    End Sub

    Private Sub Serve()
        Try
            Do
                Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                    Dim reader As New StreamReader(stream, Encoding.ASCII)
                    Dim target As String = reader.ReadLine().Split(" "c)(1)
                    Do While reader.ReadLine() <> ""
                    Loop
                    Dim path As String = If(target.StartsWith("/"), target, New Uri(target).AbsolutePath)
                    Dim body As Byte() = New Byte() {}
                    Dim status As String = "404 Not Found"
                    If path = "/download/elrovo_latest_version.txt" Then
                        body = IO.File.ReadAllBytes(file)
                        status = "200 OK"
                    End If
                    Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Type: text/plain" & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                    stream.Write(head, 0, head.Length)
                    stream.Write(body, 0, body.Length)
                End Using
            Loop
        Catch ex As Exception When TypeOf ex Is SocketException OrElse TypeOf ex Is ObjectDisposedException
            ' Stop was called.
        End Try
    End Sub

    Public Shared Sub Main(ByVal args As String())
        Dim server As New VersionServer(CInt(args(0)), args(1))
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

End Class
