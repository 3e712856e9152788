'Stand-in for the download server (http://downloads.example/) that Folder Axe's CheckVersion downloads
'program_versions.txt from. It listens on 127.0.0.1 and answers a GET with the file at the URL's path
'inside a folder: 200 with its bytes, or 404 when there is none. It takes the absolute URL that a client
'sends to a proxy, so the program reaches it through the http_proxy environment variable.
'Start: mono DownloadServer.exe PORT FOLDER
Public Class DownloadServer

    Private ReadOnly Listener As TcpListener
    Private ReadOnly Folder As String

    Public Sub New(ByVal Port As Integer, ByVal Folder As String)
        Me.Folder = Path.GetFullPath(Folder)
        Listener = New TcpListener(IPAddress.Loopback, Port)
        Listener.Start()
        Dim Server As New Threading.Thread(AddressOf Serve)
        Server.IsBackground = True
        Server.Start()
    End Sub

    Private Sub Serve()
        Do
            Dim Client As TcpClient = Listener.AcceptTcpClient()
            Try
                Using Client
                    Answer(Client.GetStream())
                End Using
            Catch ex As Exception
                'A broken request or a client that went away; serve the next one.
            End Try
        Loop
    End Sub

    Private Sub Answer(ByVal Stream As NetworkStream)
        Dim Reader As New StreamReader(Stream, Encoding.ASCII)
        'Example: "GET http://downloads.example/uploads/program_versions.txt HTTP/1.1", or "GET /uploads/... HTTP/1.1".
        Dim Request() As String = Reader.ReadLine().Split(" "c)
        Do While Reader.ReadLine() <> ""
        Loop
        Dim UrlPath As String = New Uri(New Uri("http://localhost/"), Request(1)).AbsolutePath
        Dim FilePath As String = Path.Combine(Folder, Uri.UnescapeDataString(UrlPath).TrimStart("/"c))
        Dim Status As String = "404 Not Found"
        Dim Body() As Byte = {}
        If Request(0) = "GET" AndAlso File.Exists(FilePath) Then
            Status = "200 OK"
            Body = File.ReadAllBytes(FilePath)
        End If
        Dim Head() As Byte = Encoding.ASCII.GetBytes("HTTP/1.1 " & Status & vbCrLf & "Content-Length: " & Body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        Stream.Write(Head, 0, Head.Length)
        Stream.Write(Body, 0, Body.Length)
    End Sub

    Public Shared Sub Main(ByVal Args() As String)
        Dim Server As New DownloadServer(CInt(Args(0)), Args(1))
        Console.WriteLine("Serving " & Args(1) & " on 127.0.0.1:" & Args(0))
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Class
