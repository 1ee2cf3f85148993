' Stand-in web host for every site DataGet talks to (data.hu link pages and its dlp download
' hosts, the update pages and the RSS feeds), none of which can be reached here. It listens on
' 127.0.0.1 only and is used as the HTTP proxy (http_proxy=http://127.0.0.1:PORT), so the
' program's own fixed URLs reach it unchanged. Everything it serves comes from the folder it is
' given:
'   http://data.hu/get/<id>/<name>   a link page made for <folder>/<name>, or a "not found" page
'   http://dlp<N>.data.hu/.../<name> the bytes of <folder>/<name>, honouring "Range: bytes=N-"
'   http://<host>/<path>?<query>     <folder>/<host>/<path and query made into a file name>
' Usage: mono WebHost.exe <folder> [port]   (port 8080 by default)
Module WebHost
    Private root As String

    Sub Main(ByVal args As String())
        root = Path.GetFullPath(args(0))
        Dim port As Integer = If(args.Length > 1, Integer.Parse(args(1)), 8080)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("Listening on 127.0.0.1:" & port & ", serving " & root)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim worker As New Threading.Thread(Sub() Serve(client))
            worker.IsBackground = True
            worker.Start()
        Loop
    End Sub

    ''' <summary>Turns a path and query into one file name: "/index.php?act=rssout&amp;id=2" gives "index.php_act=rssout_id=2".</summary>
    Public Function FileNameOf(ByVal pathAndQuery As String) As String
        Dim name As New StringBuilder
        For Each c As Char In pathAndQuery.TrimStart("/"c)
            name.Append(If(Char.IsLetterOrDigit(c) OrElse ".=-_".IndexOf(c) >= 0, c, "_"c))
        Next
        Return name.ToString
    End Function

    Private Sub Serve(ByVal client As TcpClient)
        Try
            Using stream As NetworkStream = client.GetStream()
                Dim reader As New StreamReader(stream, Encoding.ASCII)
                Dim requestLine As String = reader.ReadLine()
                If requestLine Is Nothing Then Return
                Dim request As String() = requestLine.Split(" "c)
                Dim rangeFrom As Long = -1
                Dim header As String = reader.ReadLine()
                While header <> ""
                    If header.StartsWith("Range: bytes=", StringComparison.OrdinalIgnoreCase) Then
                        rangeFrom = Long.Parse(header.Substring(13).Split("-"c)(0))
                    End If
                    header = reader.ReadLine()
                End While
                Dim url As New Uri(request(1))
                Dim body As Byte() = Nothing
                Dim status As String = "200 OK"
                Dim type As String = "text/html; charset=utf-8"
                Dim extra As String = ""
                Dim segments As String() = url.AbsolutePath.Split("/"c)
                Dim name As String = Path.GetFileName(Uri.UnescapeDataString(segments(segments.Length - 1)))
                If url.Host = "data.hu" AndAlso url.AbsolutePath.StartsWith("/get/") Then
                    body = Encoding.UTF8.GetBytes(LinkPage(segments(2), name))
                ElseIf url.Host.StartsWith("dlp") AndAlso url.Host.EndsWith(".data.hu") Then
                    If File.Exists(Path.Combine(root, name)) Then
                        body = File.ReadAllBytes(Path.Combine(root, name))
                        type = "application/octet-stream"
                        If rangeFrom >= 0 Then
                            status = "206 Partial Content"
                            extra = "Content-Range: bytes " & rangeFrom & "-" & (body.Length - 1) & "/" & body.Length & vbCrLf
                            body = body.Skip(CInt(rangeFrom)).ToArray()
                        End If
                    End If
                Else
                    Dim file As String = Path.Combine(root, url.Host, FileNameOf(url.PathAndQuery))
                    If IO.File.Exists(file) Then body = IO.File.ReadAllBytes(file)
                    If file.EndsWith(".exe") Then type = "application/octet-stream"
                End If
                If body Is Nothing Then
                    status = "404 Not Found"
                    body = Encoding.UTF8.GetBytes("<html><body>404</body></html>")
                End If
                Dim head As String = "HTTP/1.1 " & status & vbCrLf & "Content-Type: " & type & vbCrLf & extra &
                    "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf
                Dim headBytes As Byte() = Encoding.ASCII.GetBytes(head)
                stream.Write(headBytes, 0, headBytes.Length)
                If request(0) <> "HEAD" Then stream.Write(body, 0, body.Length)
            End Using
        Catch ex As IOException
            ' The client went away, as a stopped download does.
        End Try
    End Sub

    ''' <summary>
    ''' The link page holds the direct link twice: once right before "function interact", and once
    ''' in the download anchor with its onmousedown and the "Letöltés indítása" caption.
    ''' </summary>
    Private Function LinkPage(ByVal id As String, ByVal name As String) As String
        If Not File.Exists(Path.Combine(root, name)) Then
            Return "<html><head><title>data.hu</title></head><body>A keresett fájl nem található.</body></html>"
        End If
        Dim link As String = "http://dlp1.data.hu/" & id & "/" & name
        Return "<html><head><title>" & name & "</title></head><body>" & vbCrLf &
            "<script type=""text/javascript"">var link = """ & link & """; function interact() { }</script>" & vbCrLf &
            "<a href=""" & link & """ onmousedown=""interact()"">Letöltés indítása</a>" & vbCrLf &
            "</body></html>"
    End Function
End Module
