' Stand-in for the S32 update server (the web server the program asks under
' http://<jlip.ini>/wp-content/uploads/S32/ for uversion*.txt, S32*.3bin and blversionEN/DE.txt).
' Serves the files below the folder www beside it, on 127.0.0.1 only, at the port given on the
' command line; a request line with an absolute URI (as sent to an HTTP proxy) is served from the
' same folder by its path, so the program's proxy setting can point here too.
' Start: mono UpdateServer.exe PORT [FOLDER]
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Module Server

    Public Sub Main(args As String())
        If args.Length < 1 Then
            Console.Error.WriteLine("usage: UpdateServer PORT [FOLDER]")
            Environment.Exit(2)
        End If
        Start(CInt(args(0)), If(args.Length > 1, args(1), Nothing))
        Console.WriteLine("serving on 127.0.0.1:" & args(0))
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ' Listens in the background; Stop() on the result ends it.
    Public Function Start(port As Integer, Optional root As String = Nothing) As TcpListener
        If root Is Nothing Then root = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "www")
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Dim t As New Thread(Sub()
                                Try
                                    Do
                                        Dim c As TcpClient = listener.AcceptTcpClient()
                                        ThreadPool.QueueUserWorkItem(Sub(s) Answer(c, root))
                                    Loop
                                Catch ex As SocketException
                                Catch ex As ObjectDisposedException
                                End Try
                            End Sub)
        t.IsBackground = True
        t.Start()
        Return listener
    End Function

    Private Sub Answer(c As TcpClient, root As String)
        Try
            Using c
                Dim s As NetworkStream = c.GetStream()
                s.ReadTimeout = 5000
                Dim reader As New StreamReader(s, Encoding.ASCII)
                Dim request As String = reader.ReadLine()
                Do
                    Dim header As String = reader.ReadLine()
                    If String.IsNullOrEmpty(header) Then Exit Do
                Loop
                If request Is Nothing Then Return
                Dim parts As String() = request.Split(" "c)
                Dim target As String = If(parts.Length > 1, parts(1), "/")
                If target.StartsWith("http://", StringComparison.OrdinalIgnoreCase) Then target = New Uri(target).AbsolutePath
                target = Uri.UnescapeDataString(target.Split("?"c)(0))
                Dim file As String = Path.Combine(root, target.TrimStart("/"c))
                Dim body As Byte() = Nothing
                If Not target.Contains("..") AndAlso IO.File.Exists(file) Then body = IO.File.ReadAllBytes(file)
                Dim status As String = If(body Is Nothing, "404 Not Found", "200 OK")
                If body Is Nothing Then body = Encoding.ASCII.GetBytes("not found")
                Console.WriteLine(request & " -> " & status)
                Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf &
                    "Content-Type: application/octet-stream" & vbCrLf & "Content-Length: " & body.Length & vbCrLf &
                    "Connection: close" & vbCrLf & vbCrLf)
                s.Write(head, 0, head.Length)
                If parts(0) <> "HEAD" Then s.Write(body, 0, body.Length)
            End Using
        Catch ex As IOException
        End Try
    End Sub

End Module
