' Stand-in for the program's web site (program-web.example), which is the maker's server and can't
' be had here. It listens on 127.0.0.1 and answers GET requests for any host name with the file of
' the same path under a folder (the shipped one is www/ beside this file). The program reaches it as a proxy,
' through the http_proxy variable, so the program's own addresses stay as they are.
' Usage: WebServer PORT FOLDER
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Module WebServer

    Public Sub Main(ByVal args As String())
        Dim folder As String = args(1)
        Dim listener As New TcpListener(IPAddress.Loopback, Integer.Parse(args(0)))
        listener.Start()
        Do
            Using client As TcpClient = listener.AcceptTcpClient()
                Try
                    Answer(client.GetStream(), folder)
                Catch ex As IOException
                End Try
            End Using
        Loop
    End Sub

    Private Sub Answer(ByVal stream As Stream, ByVal folder As String)
        Dim reader As New StreamReader(stream, Encoding.ASCII)
        Dim target As String = reader.ReadLine().Split(" "c)(1)
        While reader.ReadLine() <> ""
        End While
        ' A proxy request names the whole address; a direct one only the path.
        If Not target.StartsWith("/") Then target = New Uri(target).AbsolutePath
        Dim file As String = Path.Combine(folder, Uri.UnescapeDataString(target).TrimStart("/"c))
        Dim status As String = "200 OK"
        Dim body As Byte() = {}
        If IO.File.Exists(file) Then body = IO.File.ReadAllBytes(file) Else status = "404 Not Found"
        Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        stream.Write(head, 0, head.Length)
        stream.Write(body, 0, body.Length)
    End Sub

End Module
