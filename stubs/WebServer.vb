' Stand-in for the program's web sites (the update file, the language page, the About page), which
' can't be had here: a small web server that serves the files under a folder by host name and path
' (www/<host>/<path>), answers plain and proxy-style requests, and lists a folder's files as links.
' The program reaches it through the standard http_proxy setting, e.g.
'   mono Stubs.exe www 8080   and   http_proxy=http://127.0.0.1:8080/ mono FreeOCR.exe
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Namespace WebServer

    Public Class SiteServer
        Private ReadOnly root As String
        Private ReadOnly listener As TcpListener

        Public Sub New(ByVal root As String, ByVal port As Integer)
            Me.root = root
            listener = New TcpListener(IPAddress.Loopback, port)
        End Sub

        Public Sub Start()
            listener.Start()
            Dim accepting As New Threading.Thread(AddressOf AcceptLoop) With {.IsBackground = True}
            accepting.Start()
        End Sub

        Public Sub [Stop]()
            listener.Stop()
        End Sub

        Private Sub AcceptLoop()
            Try
                Do
                    Dim client As TcpClient = listener.AcceptTcpClient()
                    Threading.ThreadPool.QueueUserWorkItem(Sub() Serve(client))
                Loop
            Catch ex As SocketException
                ' The listener was stopped.
            End Try
        End Sub

        Private Sub Serve(ByVal client As TcpClient)
            Using client
                Dim stream As NetworkStream = client.GetStream()
                Dim reader As New StreamReader(stream, Encoding.ASCII)
                Dim request As String() = (If(reader.ReadLine(), String.Empty)).Split(" "c)
                Dim host As String = String.Empty
                Dim header As String = reader.ReadLine()
                While Not String.IsNullOrEmpty(header)
                    If header.StartsWith("Host:", StringComparison.OrdinalIgnoreCase) Then host = header.Substring(5).Trim().Split(":"c)(0)
                    header = reader.ReadLine()
                End While
                If request.Length < 2 Then Exit Sub
                Dim target As String = request(1)
                ' A proxy-style request names the whole address; a plain one names the path and sends Host.
                If target.StartsWith("http://", StringComparison.OrdinalIgnoreCase) Then
                    Dim address As New Uri(target)
                    host = address.Host
                    target = address.AbsolutePath
                End If
                Dim status As String = "200 OK"
                Dim body As Byte() = Respond(host, Uri.UnescapeDataString(target.Split("?"c)(0)), status)
                Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.0 " & status & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
            End Using
        End Sub

        ''' <summary>A file's bytes; for a folder its index.html, else a list of its files as links.</summary>
        Private Function Respond(ByVal host As String, ByVal pathName As String, ByRef status As String) As Byte()
            Dim local As String = Path.Combine(root, host, pathName.TrimStart("/"c))
            If Directory.Exists(local) Then
                If File.Exists(Path.Combine(local, "index.html")) Then Return File.ReadAllBytes(Path.Combine(local, "index.html"))
                Dim page As New StringBuilder("<html><body>" & vbLf)
                For Each name As String In Directory.GetFileSystemEntries(local).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n, StringComparer.Ordinal)
                    page.Append("<a href=""" & Uri.EscapeDataString(name) & """>" & WebUtility.HtmlEncode(name) & "</a><br>" & vbLf)
                Next
                Return Encoding.UTF8.GetBytes(page.Append("</body></html>" & vbLf).ToString())
            End If
            If File.Exists(local) Then Return File.ReadAllBytes(local)
            status = "404 Not Found"
            Return Encoding.ASCII.GetBytes("Not found")
        End Function
    End Class

    Module Program
        ''' <summary>Arguments: the folder to serve (default: www beside this program) and the port (default 8080).</summary>
        Sub Main(ByVal args As String())
            Dim root As String = If(args.Length > 0, args(0), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "www"))
            Dim port As Integer = If(args.Length > 1, CInt(args(1)), 8080)
            Call New SiteServer(root, port).Start()
            Console.WriteLine("Serving " & Path.GetFullPath(root) & " on 127.0.0.1:" & port)
            Threading.Thread.Sleep(Threading.Timeout.Infinite)
        End Sub
    End Module

End Namespace
