Option Strict Off
Option Explicit On
' Stand-in for the league's download site and the fix-file host, which are not on this machine:
' a small web server that serves the files of one folder over HTTP on this machine. Pointed at
' it as the league's web address, or as the HTTP proxy (absolute URLs), it serves a request by
' its path, so "http://any.host/Downloads/F.XML" is the file Downloads/F.XML of the folder.
'   mono WebServer.exe FOLDER [PORT]
Public Class WebServer
    Private ReadOnly Root As String
    Private ReadOnly Listener As Net.Sockets.TcpListener

    ''' <summary>Port 0 takes any free port; Port then tells which.</summary>
    Public Sub New(ByVal Root As String, Optional ByVal Port As Integer = 0)
        Me.Root = IO.Path.GetFullPath(Root)
        Listener = New Net.Sockets.TcpListener(Net.IPAddress.Loopback, Port)
    End Sub

    Public ReadOnly Property Port As Integer
        Get
            Return CType(Listener.LocalEndpoint, Net.IPEndPoint).Port
        End Get
    End Property

    Public Sub Start()
        Listener.Start()
        Dim Accepting As New Threading.Thread(AddressOf AcceptLoop)
        Accepting.IsBackground = True
        Accepting.Start()
    End Sub

    Public Sub [Stop]()
        Listener.Stop()
    End Sub

    Private Sub AcceptLoop()
        Try
            Do
                Dim Client As Net.Sockets.TcpClient = Listener.AcceptTcpClient()
                Threading.ThreadPool.QueueUserWorkItem(Sub() Serve(Client))
            Loop
        Catch ex As Net.Sockets.SocketException
            ' Stop closes the listener, which ends the loop.
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    Private Sub Serve(ByVal Client As Net.Sockets.TcpClient)
        Using Client
            Dim Stream As Net.Sockets.NetworkStream = Client.GetStream()
            Dim Reader As New IO.StreamReader(Stream, Text.Encoding.ASCII)
            Dim RequestLine As String = Reader.ReadLine()
            Do While Reader.ReadLine() <> ""
            Loop
            If RequestLine Is Nothing Then Exit Sub
            Dim Parts() As String = RequestLine.Split(" "c)
            Dim Target As String = If(Parts.Length > 1, Parts(1), "/")
            If Target.Contains("://") Then Target = New Uri(Target).AbsolutePath
            Dim FileName As String = IO.Path.GetFullPath(IO.Path.Combine(Root, Uri.UnescapeDataString(Target).TrimStart("/"c)))
            Dim Body() As Byte
            Dim Status As String
            If FileName.StartsWith(Root) AndAlso IO.File.Exists(FileName) Then
                Status = "200 OK"
                Body = IO.File.ReadAllBytes(FileName)
            Else
                Status = "404 Not Found"
                Body = Text.Encoding.ASCII.GetBytes("Not found")
            End If
            Dim Head() As Byte = Text.Encoding.ASCII.GetBytes("HTTP/1.0 " & Status & vbCrLf & "Content-Length: " & Body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
            Stream.Write(Head, 0, Head.Length)
            If Parts(0) <> "HEAD" Then Stream.Write(Body, 0, Body.Length)
        End Using
    End Sub

    Public Shared Sub Main(ByVal Args() As String)
        Dim Server As New WebServer(Args(0), If(Args.Length > 1, CInt(Args(1)), 8080))
        Server.Start()
        Console.WriteLine("Serving " & Server.Root & " on http://127.0.0.1:" & Server.Port & "/")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Class
