' Stand-in for the vendor's web server that Help > Check for Updates reaches, for use on this
' machine only. Started as "UpdateServer PORT VERSION", it listens on 127.0.0.1:PORT and answers a
' GET whose path ends in legacyversioninfo.txt with VERSION, and one whose path ends in
' legacysetup.exe with this program itself; anything else gets 404. Legacy reaches it through the
' http_proxy environment variable. Started with no arguments, it is the setup stand-in: it says so
' and exits.
Module UpdateServer

    Sub Main(args As String())
        If args.Length < 2 Then
            Console.WriteLine("Legacy setup stand-in ran.")
            Return
        End If

        Dim listener As New TcpListener(IPAddress.Loopback, Integer.Parse(args(0)))
        listener.Start()
        Console.WriteLine("Serving version " & args(1) & " on 127.0.0.1:" & args(0))
        Do
            Using client As TcpClient = listener.AcceptTcpClient()
                Dim stream As NetworkStream = client.GetStream()
                Dim reader As New StreamReader(stream, Encoding.ASCII)
                Dim request() As String = (reader.ReadLine() & "  ").Split(" "c)
                Do While reader.ReadLine() <> ""
                Loop

                Dim body As Byte() = Nothing
                If request(0) = "GET" AndAlso request(1).EndsWith("legacyversioninfo.txt", StringComparison.OrdinalIgnoreCase) Then
                    body = Encoding.ASCII.GetBytes(args(1) & vbCrLf)
                ElseIf request(0) = "GET" AndAlso request(1).EndsWith("legacysetup.exe", StringComparison.OrdinalIgnoreCase) Then
                    body = File.ReadAllBytes(Reflection.Assembly.GetExecutingAssembly().Location)
                End If
                Dim status As String = If(body Is Nothing, "404 Not Found", "200 OK")
                If body Is Nothing Then body = Encoding.ASCII.GetBytes("Not found")

                Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf &
                    "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
                Console.WriteLine(request(0) & " " & request(1) & " " & status)
            End Using
        Loop
    End Sub

End Module
