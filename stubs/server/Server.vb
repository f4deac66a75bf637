' Stand-in for every server the program talks to: the video client's API, parser, account and
' update hosts, the video site's pages and the download mirror. It is an HTTP proxy on 127.0.0.1
' (the program reaches it through http_proxy) that answers each request for any host from the data
' file, read anew for every request, so a changed file changes the next answer. Like a signed
' address, the info document's address carries the time it was given out.
' Usage: stub-server PORT DATA.xml
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Web

''' <summary>
''' Each connection is served on a pool thread: the request line and the headers are read up to the
''' blank line, a target given as a bare path is joined to the Host header, and Answer chooses the
''' reply by host and path from the data file's video, room, account, version and push elements. A
''' Nothing answer becomes a 404. Every reply is typed text/html whatever its content, the
''' connection closes after one reply, and any request body is left unread.
''' </summary>
Module Server

    Private dataPath As String

    Sub Main(args As String())
        dataPath = args(1)
        Dim listener As New TcpListener(IPAddress.Loopback, Integer.Parse(args(0)))
        listener.Start()
        Console.WriteLine("stub server on 127.0.0.1:" & args(0) & " with " & dataPath)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Threading.ThreadPool.QueueUserWorkItem(Sub() Serve(client))
        Loop
    End Sub

    Private Sub Serve(client As TcpClient)
        Using client
            Dim stream As NetworkStream = client.GetStream()
            Dim reader As New StreamReader(stream, Encoding.ASCII)
            Dim requestLine As String = reader.ReadLine()
            If requestLine Is Nothing Then Return
            Dim host As String = ""
            Dim header As String = reader.ReadLine()
            Do While Not String.IsNullOrEmpty(header)
                If header.StartsWith("Host:", StringComparison.OrdinalIgnoreCase) Then host = header.Substring(5).Trim()
                header = reader.ReadLine()
            Loop
            Dim target As String = requestLine.Split(" "c)(1)
            Dim url As New Uri(If(target.StartsWith("/"), "http://" & host & target, target))
            Dim status As String = "200 OK"
            Dim body As String = Answer(url, XDocument.Load(dataPath).Root)
            If body Is Nothing Then
                status = "404 Not Found"
                body = "not found"
            End If
            Console.WriteLine(status.Substring(0, 3) & " " & url.ToString())
            Dim content As Byte() = Encoding.UTF8.GetBytes(body)
            Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Type: text/html; charset=utf-8" & vbCrLf &
                "Content-Length: " & content.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
            stream.Write(head, 0, head.Length)
            stream.Write(content, 0, content.Length)
        End Using
    End Sub

    ''' <summary>
    ''' The reply for an address, or Nothing for one the data does not know.
    ''' </summary>
    Function Answer(url As Uri, data As XElement) As String
        Dim query = HttpUtility.ParseQueryString(url.Query)
        Dim path As String = url.AbsolutePath
        Select Case url.Host
            Case "api.videoclient.example", "api.videoparser.example"
                If path = "/view.php" Then
                    If query("url") = "1" Then
                        Return "http://" & url.Host & "/view.php?type=xml&page=" & query("page") & "&id=" & query("id") & "&ts=" & Date.UtcNow.Ticks
                    End If
                    Return Info(FindVideo(data, query("id")), query("page"))
                ElseIf path = "/live.php" Then
                    Dim room = data.<room>.FirstOrDefault(Function(r) r.@id = query("room_id"))
                    If room Is Nothing Then Return Lines("<?xml version=""1.0"" encoding=""UTF-8""?>", "<live>", "<code>-404</code>", "</live>")
                    Return Lines("<?xml version=""1.0"" encoding=""UTF-8""?>", "<live>", "<room_id>" & room.@id & "</room_id>", "<cid>" & room.@cid & "</cid>", "</live>")
                ElseIf path = "/user.php" Then
                    Dim account = data.<account>.First()
                    If account.@login <> "true" Then Return Lines("<login>false</login><shot>false</shot>")
                    Return Lines("<login>true</login><shot>false</shot>", "<name>" & account.@name & " [" & account.@country & "]</name>",
                                 "<user>" & account.@user & "</user>", "<level>" & account.@level & "</level>")
                End If
            Case "update.videoclient.example"
                If path = "/bver.htm" Then Return data.<version>.FirstOrDefault()?.Value
                If path = "/push.htm" Then Return HtmlPage("推送", data.<push>.Value)
                If path = "/" Then Return HtmlPage("下载", "<a href=""http://update.videoclient.example/BiliPlayer-" & data.<version>.Value & ".zip"">BiliPlayer " & data.<version>.Value & "</a>")
            Case "www.bilibili.com"
                If path = "/" Then Return HtmlPage("哔哩哔哩", String.Join("", data.<video>.Select(AddressOf Link)))
                If path.StartsWith("/search") Then
                    Dim keyword As String = If(query("keyword"), "")
                    Return HtmlPage("搜索 " & keyword, String.Join("", data.<video>.Where(Function(v) keyword <> "" AndAlso v.@title.Contains(keyword)).Select(AddressOf Link)))
                End If
                If path = "/m/html5" Then
                    Dim page = FindPage(FindVideo(data, query("aid")), query("page"))
                    If page Is Nothing Then Return Nothing
                    Return HtmlPage("html5", "<script>var danmaku = 'http://comment.bilibili.com/" & page.@cid & ".xml';" &
                                "var player = {src:'""" & page.@src & """}</script>")
                End If
                If path.StartsWith("/video/av") Then
                    Dim video = FindVideo(data, New String(path.Substring(9).TakeWhile(AddressOf Char.IsDigit).ToArray()))
                    If video Is Nothing OrElse video.@code IsNot Nothing Then Return Nothing
                    Return HtmlPage(video.@title, video.@description)
                End If
            Case "www.bilibilijj.com"
                If path.StartsWith("/Api/AvToCid/") Then
                    Dim parts As String() = path.Split("/"c)
                    Dim video = FindVideo(data, parts(3))
                    Dim page = FindPage(video, If(parts.Length > 4, parts(4), ""))
                    If page Is Nothing Then Return Nothing
                    Return "{&quot;title&quot;:&quot;" & video.@title & "&quot;,&quot;cid&quot;:" & page.@cid & "}"
                End If
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' The info document, one element a line. An unknown video gives code -404; a video whose data
    ''' carries a code gives that code alone.
    ''' </summary>
    Function Info(video As XElement, pageNumber As String) As String
        Dim head As String = "<?xml version=""1.0"" encoding=""UTF-8""?>"
        If video Is Nothing Then Return Lines(head, "<info>", "<code>-404</code>", "</info>")
        If video.@code IsNot Nothing Then Return Lines(head, "<info>", "<code>" & video.@code & "</code>", "</info>")
        Dim fields As New List(Of String) From {head, "<info>"}
        For Each name In {"title", "author", "mid", "description", "play", "coins", "favorites", "created_at", "tag", "from", "typename"}
            If video.Attribute(name) IsNot Nothing Then fields.Add("<" & name & ">" & video.Attribute(name).Value & "</" & name & ">")
        Next
        fields.Add("<pages>" & video.<page>.Count() & "</pages>")
        Dim page = FindPage(video, pageNumber)
        If page IsNot Nothing Then fields.Add("<cid>" & page.@cid & "</cid>")
        fields.Add("</info>")
        Return Lines(fields.ToArray())
    End Function

    Function FindVideo(data As XElement, aid As String) As XElement
        Return data.<video>.FirstOrDefault(Function(v) v.@aid = aid)
    End Function

    ''' <summary>
    ''' Page P of a video, counted from 1; an empty page number means page 1.
    ''' </summary>
    Function FindPage(video As XElement, pageNumber As String) As XElement
        If video Is Nothing Then Return Nothing
        Dim number As Integer
        If String.IsNullOrEmpty(pageNumber) Then number = 1 Else Integer.TryParse(pageNumber, number)
        Return video.<page>.ElementAtOrDefault(number - 1)
    End Function

    Function Link(video As XElement) As String
        Return "<a href=""http://www.bilibili.com/video/av" & video.@aid & "/"">" & video.@title & "</a>" & vbLf
    End Function

    Function HtmlPage(title As String, body As String) As String
        Return "<html><head><meta charset=""utf-8""><title>" & title & "</title></head><body>" & body & "</body></html>"
    End Function

    Function Lines(ParamArray items As String()) As String
        Return String.Join(vbLf, items) & vbLf
    End Function

End Module
