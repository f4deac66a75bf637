' Handles the account, debug and page-zoom parts of the main form's menus. A hidden browser,
' WebBrowser3, loads a user-info reply. Its DocumentCompleted handler saves that reply to my.xml
' and copies the login, name, uid and level values into hidden text boxes. It sets level last,
' which fires level_TextChanged, and that handler swaps the logged-out menu items for the
' logged-in ones. The debug on/off items show or hide one shared set of internal boxes and
' browsers, while the remaining items send WebBrowser1 to account pages, set its zoom, open other
' forms, or look up a video's CID before opening Form7.
Imports System.Net
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Threading
Imports System.Xml
Imports System.Net.Sockets

Partial Public Class MetroForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hidden debug text box; it becomes visible only through the debug "on" item and is hidden
    ''' again by the "off" item, like the other boxes listed in those two handlers.
    ''' </summary>
    Friend WithEvents ver As System.Windows.Forms.TextBox
    Friend WithEvents nw As System.Windows.Forms.TextBox
    Friend WithEvents 开启ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 关闭ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents oldver As System.Windows.Forms.TextBox
    Friend WithEvents country As System.Windows.Forms.TextBox
    Friend WithEvents 会员中心ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Holds the login flag parsed from the user-info reply; level_TextChanged compares it against
    ''' "true" and "True" to choose which menu set to show.
    ''' </summary>
    Friend WithEvents login As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Display name parsed from the reply; its TextChanged handler strips the " [country]" suffix
    ''' built from the country box.
    ''' </summary>
    Friend WithEvents uname As System.Windows.Forms.TextBox
    Friend WithEvents uid As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Parsed user level, assigned last by WebBrowser3_DocumentCompleted so that its TextChanged
    ''' handler sees login, uname and uid already filled in.
    ''' </summary>
    Friend WithEvents level As System.Windows.Forms.TextBox
    Friend WithEvents 你还没登陆呢ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 登陆ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 注册ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 找回密码ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Hidden browser whose loaded document is the user-info reply read by
    ''' WebBrowser3_DocumentCompleted.
    ''' </summary>
    Friend WithEvents WebBrowser3 As DocumentWebBrowser
    ''' <summary>
    ''' Receives the whole decoded user-info text before it is written to my.xml, so it can be
    ''' inspected in debug mode.
    ''' </summary>
    Friend WithEvents usertemp As System.Windows.Forms.TextBox
    Friend WithEvents 你好呀ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 注销ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 会员中心ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 账户中心ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 播放历史ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 收藏夹ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 关注ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 信息动态ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 我的私信ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 视频投稿ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' One-shot timer: its Tick handler disables it after stepping WebBrowser1 back.
    ''' </summary>
    Friend WithEvents urlTimer As System.Windows.Forms.Timer
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 弹出推送ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Setting this box to exactly "1" opens Form9 through push_TextChanged.
    ''' </summary>
    Friend WithEvents push As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Restores the pale yellow text colour, ARGB (255, 255, 128), when the pointer leaves Button5,
    ''' undoing the dark red set on mouse move.
    ''' </summary>
    Private Sub Button5_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.MouseLeave
        Button5.ForeColor = Color.FromArgb(255, 255, 128)
    End Sub

    ''' <summary>
    ''' Runs on every pointer move over the button, not just on entry, so the colour is reassigned
    ''' repeatedly while hovering.
    ''' </summary>
    Private Sub Button5_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button5.MouseMove
        Button5.ForeColor = Color.DarkRed
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Uses the project's default Form2 instance, so repeated clicks show the same window
        ' rather than new ones.
        Form2.Show()
    End Sub

    Private Sub 弹出推送ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 弹出推送ToolStripMenuItem.Click
        Form9.Show()
    End Sub

    ''' <summary>
    ''' Marks this item with CheckState.Indeterminate as the active choice and clears the "off"
    ''' item; the "off" handler mirrors this exactly. A control added to the debug set has to be
    ''' added to both lists, or it will stay stuck visible or hidden.
    ''' </summary>
    Private Sub 开启ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 开启ToolStripMenuItem.Click
        开启ToolStripMenuItem.CheckState = CheckState.Indeterminate
        关闭ToolStripMenuItem.CheckState = CheckState.Unchecked
        WebBrowser2.Visible = True
        nw.Visible = True
        watchcidbox.Visible = True
        ver.Visible = True
        nowver.Visible = True
        roomid.Visible = True
        linkbox.Visible = True
        cidbox.Visible = True
        avbox1.Visible = True
        apitemp.Visible = True
        oldver.Visible = True
        apiurl.Visible = True
        country.Visible = True
        uid.Visible = True
        uname.Visible = True
        level.Visible = True
        login.Visible = True
        WebBrowser3.Visible = True
        usertemp.Visible = True
        弹出推送ToolStripMenuItem.Visible = True
        push.Visible = True
    End Sub
    ''' <summary>
    ''' Exact inverse of the "on" handler: the same controls in the same order, each set to hidden,
    ''' including the push-notification menu item.
    ''' </summary>
    Private Sub 关闭ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关闭ToolStripMenuItem.Click
        关闭ToolStripMenuItem.CheckState = CheckState.Indeterminate
        开启ToolStripMenuItem.CheckState = CheckState.Unchecked
        WebBrowser2.Visible = False
        nw.Visible = False
        watchcidbox.Visible = False
        ver.Visible = False
        nowver.Visible = False
        roomid.Visible = False
        linkbox.Visible = False
        cidbox.Visible = False
        avbox1.Visible = False
        apitemp.Visible = False
        oldver.Visible = False
        apiurl.Visible = False
        country.Visible = False
        uid.Visible = False
        uname.Visible = False
        level.Visible = False
        login.Visible = False
        WebBrowser3.Visible = False
        usertemp.Visible = False
        弹出推送ToolStripMenuItem.Visible = False
        push.Visible = False
    End Sub
    Private Sub 调试模式有什么用ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 调试模式有什么用ToolStripMenuItem.Click
        ' Help text describing what the debug toggle reveals, matching the raw API view, browser
        ' state, CID, AID, room id and version boxes that the two toggle handlers show.
        MsgBox("调试模式用于开发者进行软件调试使用，普通用户建议在开发者指导下开启！" & vbCrLf & vbCrLf & vbCrLf & "功能1：若视频解析异常，可以开启调试模式截图发送至开发者进行综合分析。" & vbCrLf & vbCrLf & "功能2：供开发者进行分析使用，包括：" & vbCrLf & "ViewAPI原始信息预览" & vbCrLf & "ViewAPI客户端翻译信息预览" & vbCrLf & "浏览器模块状态查询" & vbCrLf & "CID获取（修改此项据说可以看里番~乱改会死机哦~）" & vbCrLf & "AID信息临时储存" & vbCrLf & "直播RoomID" & vbCrLf & "客户端当前版本、忽略推送版本以及服务器最新版本", , "帮助")
    End Sub
    Private Sub AIDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AIDToolStripMenuItem.Click
        ' An empty AV box only shows usage help; anything typed there is sent to the lookup as is,
        ' with no digit check.
        If avbox.Text = "" Then
            MsgBox("本功能已经上线！" & vbCrLf & vbCrLf & "本功能为测试功能，现已与BIPCv2解析引擎联动。也就是说，无需单独点击破解按钮，只需要输入需要破解的AV号手动播放或直接在页面中点击即可。" & vbCrLf & "也可以输入AV号后再次点击该按钮使用V2播放器进行播放" & vbCrLf & vbCrLf & "（当前版本为BIPCv3精简版本，暂时只支持破解被删除、被和谐的视频）", , "提示")
        Else
            ' Declared without a type, so both are Object. Each is set either by the lookup or by
            ' the Catch branch before the Finally block reads it.
            Dim cid_
            Dim title_
            Try
                Dim wc As New WebClient
                ' The request path joins the AV number and the page number from pbox. An empty
                ' pbox leaves a trailing slash in the path.
                Dim s As StreamReader = New StreamReader(wc.OpenRead("http://www.bilibilijj.com/Api/AvToCid/" & avbox.Text & "/" & pbox.Text), System.Text.Encoding.UTF8)
                Dim str As String = s.ReadToEnd
                ' The mirror reply holds JSON with its quotes HTML-encoded as &quot;, so the
                ' pattern matches the encoded form. For example, cid&quot;:12345} gives 12345
                ' after the next line.
                Dim cid_temp As String = Regex.Match(str, "cid&quot;:[0-9]*}").ToString
                ' Takes the first run of digits from the matched fragment. If the first pattern
                ' found nothing, the fragment is empty and cid_ ends up as an empty string rather
                ' than reaching the Catch branch.
                cid_ = Regex.Match(cid_temp, "[0-9]{1,99999999}").ToString()
                Dim wc2 As New WebClient
                ' Fetches the same address a second time, and the title is parsed from this second
                ' copy.
                Dim s2 As StreamReader = New StreamReader(wc2.OpenRead("http://www.bilibilijj.com/Api/AvToCid/" & avbox.Text & "/" & pbox.Text), System.Text.Encoding.UTF8)
                Dim str2 As String = s2.ReadToEnd
                ' The greedy .* stretches to the last &quot;,&quot;cid in the text. For example,
                ' title&quot;:&quot;Foo&quot;,&quot;cid becomes Foo after the two replaces below.
                Dim title_temp = Regex.Match(str2, "title&quot;:&quot;.*&quot;,&quot;cid").ToString
                ' ".*" stops at the first line break, so only the first line of the matched
                ' fragment survives the two replaces that follow.
                title_ = Regex.Match(title_temp, ".*").ToString
                title_ = Replace(title_, "title&quot;:&quot;", "")
                title_ = Replace(title_, "&quot;,&quot;cid", "")
                s.Close()
                s2.Close()
            Catch
                ' Any exception while fetching or parsing ends here. The form still opens, with
                ' cid "null" and a fixed title, because Form7 is built in Finally.
                cid_ = "null"
                title_ = "正在使用 BiliPlayer V2 测试版"
            Finally
                ' Runs on success and on failure alike; each click creates a new Form7 rather than
                ' reusing a default instance.
                Dim f = New Form7
                f.cid.Text = cid_
                f.Label1.Text = title_
                f.Show()
            End Try
        End If
    End Sub
    Private Sub 使用条款ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 使用条款ToolStripMenuItem.Click
        MsgBox("和谐视频强力破解功能使用条款" & vbCrLf & vbCrLf & vbCrLf & "本功能可以使您观看被删除或给予审核的视频，该功能破解的视频，可能在中国大陆可能是违法违规的。" & vbCrLf & vbCrLf & "由于手动、自动破解分别为用户手动破解和系统破解的，后果由操作者承担，与客户端作者和哔哩哔哩弹幕视频网无关。" & vbCrLf & "如果需要举报视频，请在www.clientforum.example的哔哩哔哩PC客户端板块中的视频举报模块进行发帖举报。如举报属实，客户端将彻底屏蔽相应视频。", , "使用条款")
    End Sub
    Private Sub CIDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CIDToolStripMenuItem.Click
        Form8.Show()
    End Sub
    Private Sub apiurl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles apiurl.TextChanged
        ' Every change to apiurl sends WebBrowser2 to the new text, so setting apiurl to an
        ' address is how other code starts loading the view API result.
        WebBrowser2.Navigate(apiurl.Text)
        Dim stopRetry
        Dim test = False
        If test = True Then
            While True
                Try
                    My.Application.DoEvents()
                    ' 完整视频（2种增加的url简易模式）
                    If (linkbox.Text.StartsWith("http://www.bilibili.com/video/av")) AndAlso (Regex.IsMatch(linkbox.Text, "[0-9]*.html$")) Then
                        pbox.Text = Regex.Match(linkbox.Text, "[0-9]*.html$").ToString()
                        pbox.Text = Regex.Match(pbox.Text, "[0-9]{1,99999999}").ToString()
                        avbox.Text = Regex.Match(linkbox.Text, "[0-9]{1,99999999}").ToString
                        avbox1.Text = Regex.Match(linkbox.Text, "[0-9]{1,99999999}").ToString
                        If pbox.Text = "" Then
                            WebBrowser1.Navigate(Application.StartupPath + "/loading.html")
                            WebBrowser2.Navigate("http://api.videoclient.example/view.php?type=xml&url=1&fav=0&page=1&id=" + avbox.Text)
                        Else
                            WebBrowser1.Navigate(Application.StartupPath + "/loading.html")
                            WebBrowser2.Navigate("http://api.videoclient.example/view.php?type=xml&url=1&fav=0&page=" + pbox.Text + "&id=" + avbox.Text)
                        End If
                    End If
                    ' 完整视频（2种增加的url简易模式）
                    If (Regex.IsMatch(linkbox.Text, "http://www.bilibili.com/video/av[0-9]*/$")) Then
                        avbox.Text = Regex.Match(linkbox.Text, "[0-9]{1,99999999}").ToString()
                        avbox1.Text = Regex.Match(linkbox.Text, "[0-9]{1,99999999}").ToString
                        If pbox.Text = "" Then
                            WebBrowser1.Navigate(Application.StartupPath + "/loading.html")
                            WebBrowser2.Navigate("http://api.videoclient.example/view.php?type=xml&url=1&fav=0&page=1&id=" + avbox.Text)
                        Else
                            WebBrowser1.Navigate(Application.StartupPath + "/loading.html")
                            WebBrowser2.Navigate("http://api.videoclient.example/view.php?type=xml&url=1&fav=0&page=" + pbox.Text + "&id=" + avbox.Text)
                        End If
                    End If
                    If (Regex.IsMatch(linkbox.Text, "http://www.bilibili.com/video/av[0-9]*$")) Then
                        avbox.Text = Regex.Match(linkbox.Text, "[0-9]{1,99999999}").ToString()
                        avbox1.Text = Regex.Match(linkbox.Text, "[0-9]{1,99999999}").ToString
                        If pbox.Text = "" Then
                            WebBrowser1.Navigate(Application.StartupPath + "/loading.html")
                            WebBrowser2.Navigate("http://api.videoclient.example/view.php?type=xml&url=1&fav=0&page=1&id=" + avbox.Text)
                        Else
                            WebBrowser1.Navigate(Application.StartupPath + "/loading.html")
                            WebBrowser2.Navigate("http://api.videoclient.example/view.php?type=xml&url=1&fav=0&page=" + pbox.Text + "&id=" + avbox.Text)
                        End If
                    End If
                    ' 完整视频（2种增加的url简易模式）
                    If (Regex.IsMatch(linkbox.Text, "http://www.bilibili.tv/video/av[0-9]*/$")) Then
                        avbox.Text = Regex.Match(linkbox.Text, "[0-9]{1,99999999}").ToString()
                        avbox1.Text = Regex.Match(linkbox.Text, "[0-9]{1,99999999}").ToString
                        If pbox.Text = "" Then
                            WebBrowser1.Navigate(Application.StartupPath + "/loading.html")
                            WebBrowser2.Navigate("http://api.videoclient.example/view.php?type=xml&url=1&fav=0&page=1&id=" + avbox.Text)
                        Else
                            WebBrowser1.Navigate(Application.StartupPath + "/loading.html")
                            WebBrowser2.Navigate("http://api.videoclient.example/view.php?type=xml&url=1&fav=0&page=" + pbox.Text + "&id=" + avbox.Text)
                        End If
                    End If
                    If (Regex.IsMatch(linkbox.Text, "http://www.bilibili.tv/video/av[0-9]*$")) Then
                        avbox.Text = Regex.Match(linkbox.Text, "[0-9]{1,99999999}").ToString()
                        avbox1.Text = Regex.Match(linkbox.Text, "[0-9]{1,99999999}").ToString
                        If pbox.Text = "" Then
                            WebBrowser1.Navigate(Application.StartupPath + "/loading.html")
                            WebBrowser2.Navigate("http://api.videoclient.example/view.php?type=xml&url=1&fav=0&page=1&id=" + avbox.Text)
                        Else
                            WebBrowser1.Navigate(Application.StartupPath + "/loading.html")
                            WebBrowser2.Navigate("http://api.videoclient.example/view.php?type=xml&url=1&fav=0&page=" + pbox.Text + "&id=" + avbox.Text)
                        End If
                    End If
                Catch
                    If MessageBox.Show("解析视频信息出错" + vbCrLf + "是否重试？", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                        stopRetry = True
                    Else
                        Continue While
                    End If
                End Try
                Exit While
            End While
        End If
    End Sub

    Private Sub 默认ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 默认ToolStripMenuItem.Click
        ' Assigning Style replaces the body's whole inline style with a single zoom rule. It needs
        ' a loaded document, because a Nothing Document throws NullReferenceException.
        WebBrowser1.Document.Body.Style = "zoom:100%"
    End Sub
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' Same replacement as the default item, at half size; the other zoom items differ only in
        ' the percentage.
        WebBrowser1.Document.Body.Style = "zoom:50%"
    End Sub
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        WebBrowser1.Document.Body.Style = "zoom:75%"
    End Sub
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        WebBrowser1.Document.Body.Style = "zoom:125%"
    End Sub
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        WebBrowser1.Document.Body.Style = "zoom:150%"
    End Sub
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        WebBrowser1.Document.Body.Style = "zoom:200%"
    End Sub
    Private Sub 登陆ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 登陆ToolStripMenuItem.Click
        ' Login happens inside WebBrowser1. The menus change only when the level box later
        ' changes, not when this page loads.
        WebBrowser1.Navigate("https://account.bilibili.com/login")
    End Sub

    Private Sub 注册ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 注册ToolStripMenuItem.Click
        WebBrowser1.Navigate("https://account.bilibili.com/register/phone")
    End Sub

    Private Sub 找回密码ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 找回密码ToolStripMenuItem.Click
        WebBrowser1.Navigate("https://account.bilibili.com/resetpwd")
    End Sub

    ''' <summary>
    ''' Parses the user-info reply line by line instead of with an XML parser. It works only when
    ''' each wanted tag begins its own line after trimming.
    ''' </summary>
    Private Sub WebBrowser3_DocumentCompleted(ByVal sender As System.Object, ByVal e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser3.DocumentCompleted
        Try
            ' This first read is immediately replaced by DocumentText on the next lines; only the
            ' stream is closed here.
            Dim sr As New StreamReader(WebBrowser3.DocumentStream)
            Dim result As String
            result = sr.ReadToEnd
            sr.Close()
            ' The text read from the stream is replaced by DocumentText with &lt; and &gt; turned
            ' back into angle brackets. This lets the scans below match literal tags such as
            ' <login>.
            result = WebBrowser3.DocumentText.Replace("&lt;", "<").Replace("&gt;", ">")
            usertemp.Text = result
            ' The third argument False overwrites my.xml on each load instead of appending, so the
            ' file only ever holds the latest reply.
            My.Computer.FileSystem.WriteAllText(Application.StartupPath + "\my.xml", result, False)
            Dim xmlReader As StreamReader
            ' WebRequest.Create with a local path returns a file request, so the saved copy is
            ' read back as a stream and decoded as UTF-8 on the next line.
            Dim xmlStream As Stream = System.Net.WebRequest.Create(Application.StartupPath + "\my.xml").GetResponse().GetResponseStream()
            xmlReader = New StreamReader(xmlStream, System.Text.Encoding.UTF8)

            Dim streamLineLogin As String = Nothing
            ' All four scans share one reader and continue from where the last one stopped. The
            ' tags must therefore appear in the order login, name, user, level, and a tag met out
            ' of order is skipped.
            While (Not xmlReader.EndOfStream)
                streamLineLogin = xmlReader.ReadLine().Trim()
                If streamLineLogin.StartsWith("<login>") Then
                    ' Strips the tags and an optional trailing shot element; for example
                    ' "<login>true</login><shot>false</shot>" becomes "true".
                    streamLineLogin = streamLineLogin.Replace("<login>", "").Replace("</login><shot>false</shot>", "").Replace("</login><shot>true</shot>", "").Replace("</login>", "")
                    Exit While
                End If
            End While
            ' If no line started with <login>, this holds the last line read, and the later scans
            ' find the reader already at its end and leave their values as Nothing.
            login.Text = streamLineLogin

            Dim streamLineName As String = Nothing
            While (Not xmlReader.EndOfStream)
                streamLineName = xmlReader.ReadLine().Trim()
                If streamLineName.StartsWith("<name>") Then
                    ' A line such as "<name>Foo [CN]</name>", with country "CN", becomes "Foo".
                    ' The suffix is removed only when it matches the country box exactly.
                    streamLineName = streamLineName.Replace("<name>", "").Replace(" [" + country.Text + "]", "").Replace("</name>", "")
                    Exit While
                End If
            End While
            uname.Text = streamLineName

            Dim streamLineUid As String = Nothing
            While (Not xmlReader.EndOfStream)
                streamLineUid = xmlReader.ReadLine().Trim()
                If streamLineUid.StartsWith("<user>") Then
                    streamLineUid = streamLineUid.Replace("<user>", "").Replace("</user>", "")
                    Exit While
                End If
            End While
            uid.Text = streamLineUid

            Dim streamLineLevel As String = Nothing
            While (Not xmlReader.EndOfStream)
                streamLineLevel = xmlReader.ReadLine().Trim()
                If streamLineLevel.StartsWith("<level>") Then
                    streamLineLevel = streamLineLevel.Replace("<level>", "").Replace("</level>", "")
                    Exit While
                End If
            End While
            xmlReader.Close()
            xmlStream.Close()
            ' Assigned after the reader is closed and after login, uname and uid are set, because
            ' this assignment fires level_TextChanged, which reads all three.
            level.Text = streamLineLevel

        Catch
            ' Any failure in reading, saving or parsing lands here, and the boxes assigned before
            ' the failure keep their new values.
            MsgBox("获取登陆状态错误")
        End Try
    End Sub

    Private Sub 注销ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 注销ToolStripMenuItem.Click
        ' Logout is done by loading the login page with act=exit in WebBrowser1; the menus are not
        ' switched here.
        WebBrowser1.Navigate("https://account.bilibili.com/login?act=exit")
    End Sub

    Private Sub 会员中心ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 会员中心ToolStripMenuItem1.Click
        WebBrowser1.Navigate("http://member.bilibili.com/")
    End Sub

    Private Sub 账户中心ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 账户中心ToolStripMenuItem.Click
        WebBrowser1.Navigate("https://account.bilibili.com/")
    End Sub

    Private Sub 播放历史ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 播放历史ToolStripMenuItem.Click
        WebBrowser1.Navigate("http://www.bilibili.com/account/history")
    End Sub

    Private Sub 信息动态ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 信息动态ToolStripMenuItem.Click
        WebBrowser1.Navigate("http://www.bilibili.com/account/dynamic")
    End Sub

    Private Sub 我的私信ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 我的私信ToolStripMenuItem.Click
        ' The member centre items all load the same page and differ only in the hash fragment,
        ' which picks the section shown.
        WebBrowser1.Navigate("http://member.bilibili.com/#message")
    End Sub

    Private Sub 视频投稿ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 视频投稿ToolStripMenuItem.Click
        WebBrowser1.Navigate("http://member.bilibili.com/#video_submit")
    End Sub

    Private Sub 收藏夹ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 收藏夹ToolStripMenuItem.Click
        WebBrowser1.Navigate("http://member.bilibili.com/#favorite_manage")
    End Sub

    Private Sub 关注ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关注ToolStripMenuItem.Click
        WebBrowser1.Navigate("http://member.bilibili.com/#friend_manage")
    End Sub

    Private Sub uname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uname.TextChanged
        ' When no suffix is present, the replace returns the same text, so the assignment leaves
        ' the box as it was.
        uname.Text = uname.Text.Replace(" [" + country.Text + "]", "")
    End Sub

    Private Sub urlTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles urlTimer.Tick
        ' Goes back two history entries, clearing cidbox between them. Disabling the timer at the
        ' end makes this run once for each time it is enabled.
        WebBrowser1.GoBack()
        cidbox.Text = ""
        WebBrowser1.GoBack()
        urlTimer.Enabled = False
    End Sub

    Private Sub level_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles level.TextChanged
        ' Only the exact strings "true" and "True" count as logged in; any other value, including
        ' Nothing or an empty string, selects the logged-out menus.
        If (login.Text = "true" Or login.Text = "True") Then
            你还没登陆呢ToolStripMenuItem.Visible = False
            登陆ToolStripMenuItem.Visible = False
            注册ToolStripMenuItem.Visible = False
            找回密码ToolStripMenuItem.Visible = False
            你好呀ToolStripMenuItem.Visible = True
            注销ToolStripMenuItem.Visible = True
            会员中心ToolStripMenuItem1.Visible = True
            账户中心ToolStripMenuItem.Visible = True
            播放历史ToolStripMenuItem.Visible = True
            信息动态ToolStripMenuItem.Visible = True
            我的私信ToolStripMenuItem.Visible = True
            视频投稿ToolStripMenuItem.Visible = True
            收藏夹ToolStripMenuItem.Visible = True
            关注ToolStripMenuItem.Visible = True
            你好呀ToolStripMenuItem.Text = "你好呀~ " + level.Text + " " + uname.Text.Replace(" [" + country.Text + "]", "")
            会员中心ToolStripMenuItem.Text = "会员中心 UID:" + uid.Text + ""
            ' These three unnamed items toggle with the login state: 7 and 9 show when logged in,
            ' and 8 shows when logged out.
            ToolStripMenuItem7.Visible = True
            ToolStripMenuItem8.Visible = False
            ToolStripMenuItem9.Visible = True
        Else
            你还没登陆呢ToolStripMenuItem.Visible = True
            登陆ToolStripMenuItem.Visible = True
            注册ToolStripMenuItem.Visible = True
            找回密码ToolStripMenuItem.Visible = True
            你好呀ToolStripMenuItem.Visible = False
            注销ToolStripMenuItem.Visible = False
            会员中心ToolStripMenuItem1.Visible = False
            账户中心ToolStripMenuItem.Visible = False
            播放历史ToolStripMenuItem.Visible = False
            信息动态ToolStripMenuItem.Visible = False
            我的私信ToolStripMenuItem.Visible = False
            视频投稿ToolStripMenuItem.Visible = False
            收藏夹ToolStripMenuItem.Visible = False
            关注ToolStripMenuItem.Visible = False
            会员中心ToolStripMenuItem.Text = "会员中心 (未登录)"
            ToolStripMenuItem7.Visible = False
            ToolStripMenuItem8.Visible = True
            ToolStripMenuItem9.Visible = False
        End If
    End Sub

    Private Sub push_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles push.TextChanged
        ' Only the exact text "1" opens the push window; Form9 is the default instance, so it is
        ' shown rather than created anew.
        If (push.Text = "1") Then
            Form9.Show()
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Values run clockwise from Left to BottomLeft, with None as 0 for no resize edge.
    ''' </summary>
    Public Enum ResizeDirection
        None = 0
        Left = 1
        TopLeft = 2
        Top = 3
        TopRight = 4
        Right = 5
        BottomRight = 6
        Bottom = 7
        BottomLeft = 8
    End Enum

End Class
