Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

' Stand-in for the download servers and the version file host that the updater names, which are not
' reachable here. It is an HTTP proxy on 127.0.0.1: a request "GET http://host/path" is answered
' with the file <root>/<host>/<path>, or 404. Start the updater with http_proxy pointing at it.
' Usage: DownloadMirror <root folder> [port]
Module Mirror

    Private Root As String

    Function Main(ByVal args() As String) As Integer
        If args.Length = 0 Then
            Console.WriteLine("usage: DownloadMirror <root folder> [port]")
            Return 1
        End If
        Root = Path.GetFullPath(args(0))
        Dim Listener As New TcpListener(IPAddress.Loopback, If(args.Length > 1, CInt(args(1)), 8118))
        Listener.Start()
        Console.WriteLine("DownloadMirror: serving " & Root & " on http://127.0.0.1:" & CType(Listener.LocalEndpoint, IPEndPoint).Port)
        Do
            Dim Client As TcpClient = Listener.AcceptTcpClient()
            Dim Worker As New Thread(Sub() Answer(Client))
            Worker.IsBackground = True
            Worker.Start()
        Loop
    End Function

    Private Sub Answer(ByVal Client As TcpClient)
        Using Client
            Try
                Dim Stream As NetworkStream = Client.GetStream()
                Dim Reader As New StreamReader(Stream, Encoding.ASCII)
                Dim Request() As String = (Reader.ReadLine() & "").Split(" "c)
                Do While Reader.ReadLine() <> ""
                Loop
                Dim File_Path As String = ""
                Dim Target As Uri = Nothing
                If Request.Length = 3 AndAlso Uri.TryCreate(Request(1), UriKind.Absolute, Target) Then
                    File_Path = Path.GetFullPath(Path.Combine(Root, Target.Host, Uri.UnescapeDataString(Target.AbsolutePath).TrimStart("/"c)))
                End If
                ' Any request method gets the full body here, HEAD included, whereas HTTP sends no
                ' body for HEAD. A request line without an absolute URI, as a direct non-proxy
                ' request sends, always gets 404.
                If File_Path.StartsWith(Root) AndAlso File.Exists(File_Path) Then
                    Dim Content() As Byte = File.ReadAllBytes(File_Path)
                    Send(Stream, "200 OK", Content, File.GetLastWriteTimeUtc(File_Path))
                    Console.WriteLine("200 " & Request(1))
                Else
                    Send(Stream, "404 Not Found", Encoding.ASCII.GetBytes("not on the mirror"), Date.UtcNow)
                    Console.WriteLine("404 " & String.Join(" ", Request))
                End If
            Catch ex As IOException
            End Try
        End Using
    End Sub

    Private Sub Send(ByVal Stream As NetworkStream, ByVal Status As String, ByVal Content() As Byte, ByVal Modified As Date)
        Dim Header As String = "HTTP/1.1 " & Status & vbCrLf &
            "Content-Type: application/octet-stream" & vbCrLf &
            "Content-Length: " & Content.Length & vbCrLf &
            "Last-Modified: " & Modified.ToString("R") & vbCrLf &
            "Connection: close" & vbCrLf & vbCrLf
        Dim Head() As Byte = Encoding.ASCII.GetBytes(Header)
        Stream.Write(Head, 0, Head.Length)
        Stream.Write(Content, 0, Content.Length)
    End Sub

End Module
