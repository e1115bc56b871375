' Stand-in for the vendor's update server, which can't be reached here. It listens on 127.0.0.1 at
' the port it is given and answers each GET with the file at the request URL's path under its
' folder, 404 where there is none. The program reaches it through the http_proxy setting, so a
' request line names the whole URL.
' Usage: UpdateServer.exe PORT FOLDER
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Module UpdateServer

    Sub Main(ByVal args() As String)
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Serve(listener, args(1))
    End Sub

    ''' <summary>
    ''' Answers the requests that reach listener until it is stopped.
    ''' </summary>
    Public Sub Serve(ByVal listener As TcpListener, ByVal folder As String)
        Do
            Dim client As TcpClient
            Try
                client = listener.AcceptTcpClient()
            Catch ex As Exception
                Exit Sub
            End Try
            Using client
                Dim stream As NetworkStream = client.GetStream()
                Dim reader As New StreamReader(stream, Encoding.ASCII)
                Dim target As String = reader.ReadLine().Split(" "c)(1)
                Dim header As String = reader.ReadLine()
                Do While Not String.IsNullOrEmpty(header)
                    header = reader.ReadLine()
                Loop
                If Uri.IsWellFormedUriString(target, UriKind.Absolute) Then target = New Uri(target).AbsolutePath
                Dim file As String = Path.Combine(folder, Uri.UnescapeDataString(target).TrimStart("/"c))
                Dim status As String = "200 OK"
                Dim body As Byte()
                If IO.File.Exists(file) Then
                    body = IO.File.ReadAllBytes(file)
                Else
                    status = "404 Not Found"
                    body = Encoding.ASCII.GetBytes(status)
                End If
                Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.0 " & status & vbCrLf & _
                    "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
            End Using
        Loop
    End Sub

End Module
