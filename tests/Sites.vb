''' <summary>
''' The web as the tests see it: the browser engine stand-in switched on and http_proxy pointed at
''' a server on 127.0.0.1 that answers with the pages a test puts here, and 404 for any other.
''' </summary>
Public Module Sites

    Public ReadOnly Pages As New Concurrent.ConcurrentDictionary(Of String, Byte())
    Private listener As TcpListener

    Public Sub Serve(ByVal url As String, ByVal html As String)
        Serve(url, Text.Encoding.UTF8.GetBytes(html))
    End Sub

    Public Sub Serve(ByVal url As String, ByVal content As Byte())
        Pages(New Uri(url).AbsoluteUri) = content
        If listener IsNot Nothing Then Return
        listener = New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & CType(listener.LocalEndpoint, IPEndPoint).Port & "/")
        Environment.SetEnvironmentVariable("MONO_BROWSER_ENGINE", "webkit")
        Dim t As New Threading.Thread(AddressOf Listen) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Sub Listen()
        Do
            Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                Dim reader As New IO.StreamReader(stream)
                Dim url As String = New Uri(reader.ReadLine().Split(" "c)(1)).AbsoluteUri
                Do While reader.ReadLine() <> ""
                Loop
                Dim page As Byte() = Nothing
                Dim body As Byte() = If(Pages.TryGetValue(url, page), page, New Byte() {})
                Dim head As Byte() = Text.Encoding.ASCII.GetBytes(If(page Is Nothing, "HTTP/1.1 404 Not Found", "HTTP/1.1 200 OK") & vbCrLf &
                                                                "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
            End Using
        Loop
    End Sub

    ''' <summary>Pumps messages until the condition holds or a few seconds have gone.</summary>
    Public Function Until(ByVal condition As Func(Of Boolean)) As Boolean
        Dim limit As Date = Now.AddSeconds(10)
        While Not condition() AndAlso Now < limit
            Pump(20)
        End While
        Return condition()
    End Function

End Module
