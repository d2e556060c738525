' Stand-in for the vendors' web sites. Serves HTTP on 127.0.0.1 at the port on its command line; the
' programs reach it through http_proxy, so a request line carries the absolute address
' ("GET http://host/path HTTP/1.1").
' It answers with the file sites/<host>/<path> beside this program (a folder's index.html), and
' with 404 and an empty body for anything else.
Module Program
    Private ReadOnly root As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sites")

    Sub Main(args As String())
        Dim listener As New TcpListener(IPAddress.Loopback, Integer.Parse(args(0)))
        listener.Start()
        Do
            Dim client = listener.AcceptTcpClient()
            Threading.ThreadPool.QueueUserWorkItem(
                Sub(state)
                    Try
                        Answer(client)
                    Catch ' a request it cannot read, or a client gone: only that answer is lost
                    End Try
                End Sub)
        Loop
    End Sub

    Private Sub Answer(client As TcpClient)
        Using client
            Dim stream = client.GetStream()
            Dim reader As New StreamReader(stream)
            Dim address = New Uri(reader.ReadLine().Split(" "c)(1))
            Do While reader.ReadLine() <> ""
            Loop
            Dim file = Path.Combine(root, address.Host, Uri.UnescapeDataString(address.AbsolutePath).TrimStart("/"c))
            If Directory.Exists(file) Then file = Path.Combine(file, "index.html")
            Dim body = If(IO.File.Exists(file), IO.File.ReadAllBytes(file), New Byte() {})
            Dim head = If(IO.File.Exists(file), "200 OK", "404 Not Found")
            Dim header = Text.Encoding.ASCII.GetBytes("HTTP/1.1 " & head & vbCrLf & "Content-Length: " & body.Length &
                                                      vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
            stream.Write(header, 0, header.Length)
            stream.Write(body, 0, body.Length)
        End Using
    End Sub
End Module
