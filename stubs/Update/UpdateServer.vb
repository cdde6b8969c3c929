' Stand-in for the maker's software update web server (default https://updates.example/_install/,
' src/PCsoftwareUpdate.vb): serves plain files from a folder over HTTP on 127.0.0.1, so that the
' program's version files (CTG2APCver.txt, CTG2AFWver.txt: line 1 "V1.2.3.4", line 2 a file
' name) and the files they name can be fetched. Point the program at it with
' CTG2_UPDATE_URL=http://127.0.0.1:<port>/<folder path>/
' Console use: CTG2UpdateServer <folder> [port]   (port 0 = any free port; default 8081)
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Class UpdateServer
    Private ReadOnly Folder As String
    Private ReadOnly Listener As TcpListener

    Public Sub New(folder As String, Optional port As Integer = 0)
        Me.Folder = Path.GetFullPath(folder)
        Listener = New TcpListener(IPAddress.Loopback, port)
    End Sub

    ''' <summary>The port listened on (known after Start).</summary>
    Public ReadOnly Property Port As Integer
        Get
            Return CType(Listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Public Sub Start()
        Listener.Start()
        Dim t As New Thread(AddressOf AcceptLoop) With {.IsBackground = True}
        t.Start()
    End Sub

    Public Sub [Stop]()
        Listener.Stop()
    End Sub

    Private Sub AcceptLoop()
        Try
            Do
                Dim client As TcpClient = Listener.AcceptTcpClient()
                Dim t As New Thread(Sub() Serve(client)) With {.IsBackground = True}
                t.Start()
            Loop
        Catch ex As SocketException
            ' listener stopped
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    ''' <summary>Answers one GET with the file under the folder named by the request path, else 404.</summary>
    Private Sub Serve(client As TcpClient)
        Using client
            Dim stream As NetworkStream = client.GetStream()
            Dim reader As New StreamReader(stream, Encoding.ASCII)
            Dim requestLine As String = reader.ReadLine()
            Do While reader.ReadLine() <> ""   ' skip the headers
            Loop
            If requestLine Is Nothing Then Exit Sub
            Dim parts() As String = requestLine.Split(" "c)
            Dim file As String = Path.Combine(Folder, Uri.UnescapeDataString(parts(1).Split("?"c)(0)).TrimStart("/"c))
            Dim body() As Byte
            Dim status As String
            If parts(0) = "GET" AndAlso System.IO.File.Exists(file) Then
                body = System.IO.File.ReadAllBytes(file)
                status = "200 OK"
            Else
                body = Encoding.ASCII.GetBytes("Not found")
                status = "404 Not Found"
            End If
            Dim head() As Byte = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Type: application/octet-stream" & vbCrLf &
                                                       "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
            stream.Write(head, 0, head.Length)
            stream.Write(body, 0, body.Length)
        End Using
    End Sub

    Public Shared Sub Main(args() As String)
        Dim server As New UpdateServer(If(args.Length > 0, args(0), "."), If(args.Length > 1, CInt(args(1)), 8081))
        server.Start()
        Console.WriteLine("Update server on http://127.0.0.1:" & server.Port & "/ serving " & server.Folder)
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Class
