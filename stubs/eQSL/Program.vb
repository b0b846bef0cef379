' Stand-in for the eQSL web server. Usage: eQSL <folder> <port>
' Answers each GET on 127.0.0.1:<port>, as a proxy or a server, with the file of the folder
' that the last segment of the URL names, or with 404.
Public Module Program

    Sub Main(args As String())
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(1)))
        listener.Start()
        Console.WriteLine("eQSL stand-in serving " & args(0) & " on 127.0.0.1:" & args(1))
        Do
            Using client = listener.AcceptTcpClient(), stream = client.GetStream()
                Dim reader As New StreamReader(stream)
                Dim request = Split(reader.ReadLine(), " ")
                Do While reader.ReadLine() <> ""
                Loop
                Dim file = Path.Combine(args(0), Path.GetFileName(request(1)))
                Dim body As Byte() = {}
                Dim status = "404 Not Found"
                If request(0) = "GET" AndAlso IO.File.Exists(file) Then
                    body = IO.File.ReadAllBytes(file)
                    status = "200 OK"
                End If
                Dim head = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
            End Using
        Loop
    End Sub

End Module
