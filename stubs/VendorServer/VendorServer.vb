' Stand-in for the vendor's licence and sign-in server (www.vendor.example, www.softvendor.example),
' which is not rebuilt here. It listens on 127.0.0.1 as an HTTP proxy and refuses every login:
' softlogin.php with step=1, and softlogin3.php, answer 4 (no licence left) and the time;
' softlogin.php with step=2 answers 8; every other request, CONNECT included, gets 403.
' It keeps no accounts and grants nothing. Each request line is written to the console.
Public Module VendorServer

    Sub Main(ByVal args() As String)
        Start(If(args.Length > 0, CInt(args(0)), 8118))
        System.Threading.Thread.Sleep(System.Threading.Timeout.Infinite)
    End Sub

    '在 127.0.0.1 的端口上开始应答（0 为任一空闲端口），返回所用端口
    Public Function Start(ByVal port As Integer) As Integer
        Dim listener As New System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, port)
        listener.Start()
        Dim worker As New System.Threading.Thread(Sub()
                                                      Do
                                                          Answer(listener.AcceptTcpClient())
                                                      Loop
                                                  End Sub)
        worker.IsBackground = True
        worker.Start()
        Return CType(listener.LocalEndpoint, System.Net.IPEndPoint).Port
    End Function

    Private Sub Answer(ByVal client As System.Net.Sockets.TcpClient)
        Using client
            Dim stream = client.GetStream()
            Dim reader As New System.IO.StreamReader(stream, System.Text.Encoding.ASCII)
            Dim requestLine As String = reader.ReadLine()
            Do While reader.ReadLine() <> ""
            Loop
            Console.WriteLine(requestLine)
            Dim body As String = Reply(requestLine)
            Dim head As String = If(body Is Nothing, "403 Forbidden", "200 OK")
            body = If(body, "")
            Dim data = System.Text.Encoding.UTF8.GetBytes("HTTP/1.1 " & head & vbCrLf & "Content-Type: text/plain; charset=utf-8" & vbCrLf & "Content-Length: " & System.Text.Encoding.UTF8.GetByteCount(body) & vbCrLf & "Connection: close" & vbCrLf & vbCrLf & body)
            stream.Write(data, 0, data.Length)
        End Using
    End Sub

    '请求行 "GET http://host/path?query HTTP/1.1" 的应答内容，Nothing 表示 403
    Private Function Reply(ByVal requestLine As String) As String
        Dim parts() As String = Split(requestLine & "", " ")
        Dim address As Uri = Nothing
        If parts.Length < 2 OrElse parts(0) <> "GET" OrElse Not Uri.TryCreate(parts(1), UriKind.Absolute, address) Then Return Nothing
        Dim query = System.Web.HttpUtility.ParseQueryString(address.Query)
        Dim refused As String = "4|" & Now.ToString("yyyy-MM-dd HH:mm:ss")
        Select Case address.AbsolutePath
            Case "/softlogin3.php"
                Return refused
            Case "/softlogin.php"
                If query("step") = "1" Then Return refused
                If query("step") = "2" Then Return "8"
        End Select
        Return Nothing
    End Function

End Module
