' Stand-in for the five video sites, which this machine can't reach: an HTTP proxy on 127.0.0.1,
' at the port given, that builds each page and each video from the address it is asked for.
' A video is a small body that starts with FLV and carries its address.
Module Sites

    Sub Main(ByVal args As String())
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Do
            Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                Dim reader As New StreamReader(stream)
                Dim request As String = reader.ReadLine()
                If request Is Nothing Then Continue Do
                Dim url As String = request.Split(" "c)(1)
                Do While reader.ReadLine() <> ""
                Loop
                Console.WriteLine(url)
                Dim headers As String = "Content-Type: text/html"
                Dim body As Byte() = Encoding.UTF8.GetBytes(Answer(url, headers))
                ' Every answer is 200 OK whatever the address, unlike a real web server, which
                ' answers an address it has no page for with an error status.
                Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & headers & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
            End Using
        Loop
    End Sub

    Function Answer(ByVal url As String, ByRef headers As String) As String
        Dim v As Match = Regex.Match(url, "^http://youtube\.com/get_video\.php\?video_id=(.+)$|\.flv$")
        If v.Success Then
            headers = "Content-Type: video/x-flv"
            If v.Groups(1).Success Then headers &= vbCrLf & "Content-Disposition: attachment; filename=" & v.Groups(1).Value & ".flv"
            Return "FLV " & url
        End If
        v = Regex.Match(url, "^http://www\.youtube\.com/watch\?v=([^&]+)")
        If v.Success Then Return Page("<embed src=""http://www.youtube.com/player2.swf?video_id=" & v.Groups(1).Value & ",l=60"">")
        v = Regex.Match(url, "^http://www\.ifilm\.com/video/(\d{7})")
        If v.Success Then Return Page("iFilm video " & v.Groups(1).Value)
        v = Regex.Match(url, "^http://www\.break\.com/index/([^/]+)\.html$")
        If v.Success Then Return Page("<script>var sGlobalFileName='" & v.Groups(1).Value & "',sGlobalContentID='" & v.Groups(1).Value.Length & _
            "',sGlobalContentFilePath='" & v.Groups(1).Value.Substring(0, 1) & "',sGlobalContentUrl='" & url & "';" & vbLf & _
            "so.addVariable('sVidLoc', 'http://media1.break.com/dnet/media/'+sGlobalContentFilePath+'/'+sGlobalFileName+'.flv');</script>")
        v = Regex.Match(url, "^http://www\.xtube\.com/watch\.php\?v=([^&]+)&a=[^&]+&b=[^&]+&s=")
        If v.Success Then Return Page("X Tube video " & v.Groups(1).Value)
        v = Regex.Match(url, "^http://video\.google\.com/videoplay\?docid=([^&]+)")
        If v.Success Then Return Page("<a id=""macdownloadlink"" href=""http://vp.video.google.com/videodownload/" & v.Groups(1).Value & ".flv"">Download</a>")
        Return Page(WebUtility.HtmlEncode(url))
    End Function

    Function Page(ByVal body As String) As String
        Return "<html><body>" & body & "</body></html>"
    End Function

End Module
