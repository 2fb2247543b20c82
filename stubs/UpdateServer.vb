' Stand-in for the update server: formView's Form1_Load downloads
' http://updates.example/index.html and shows the text between //** and //-- in TextBox5. That
' server can't be had here, so this one listens on 127.0.0.1 and answers every GET with the page
' file beside it (index.html), read anew for each request. Mono's WebClient reaches it through
' the http_proxy environment variable, which start.sh sets; the program's code is unchanged.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Module UpdateServer

    ''' <summary>UpdateServer.exe [port [page file]]: serves until the process is stopped.</summary>
    Public Sub Main(ByVal args() As String)
        Dim port As Integer = If(args.Length > 0, Integer.Parse(args(0)), 8231)
        Dim page As String = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "index.html"))
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Serve(listener, page)
    End Sub

    ''' <summary>Answers the requests that reach a started listener, until it is stopped.</summary>
    Public Sub Serve(ByVal listener As TcpListener, ByVal page As String)
        Do
            Dim client As TcpClient
            Try
                client = listener.AcceptTcpClient()
            Catch ex As Exception
                Return ' the listener was stopped
            End Try
            Using client
                Dim stream As NetworkStream = client.GetStream()
                Dim reader As New StreamReader(stream, Encoding.ASCII)
                Dim request As String = reader.ReadLine()
                Do While Not String.IsNullOrEmpty(reader.ReadLine())
                Loop
                Dim status As String = "404 Not Found"
                Dim body As Byte() = {}
                If request IsNot Nothing AndAlso request.StartsWith("GET ") AndAlso File.Exists(page) Then
                    status = "200 OK"
                    body = File.ReadAllBytes(page)
                End If
                Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.0 " & status & vbCrLf &
                    "Content-Type: text/html; charset=utf-8" & vbCrLf &
                    "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
            End Using
        Loop
    End Sub
End Module
