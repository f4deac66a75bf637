Imports System.Threading.Tasks
Imports BiliPlayer

Public Class PlayerTests

    ''' <summary>
    ''' Puts a link into the home window and waits for the player it opens to load.
    ''' </summary>
    Friend Shared Function Play(link As String) As player
        ' The count is taken before the link goes in, so the wait below notices a new player even
        ' when earlier tests left players open. Play does nothing but set the text of linkbox, so
        ' the home window must start its lookup from that text change alone.
        Dim before As Integer = Application.OpenForms.OfType(Of player)().Count()
        Home.linkbox.Text = link
        WaitFor(Function() Application.OpenForms.OfType(Of player)().Count() > before, "a player for " & link)
        Dim window As player = Opened(Of player)()
        ' Loading counts as finished only when Label2 is hidden and Timer3 has stopped. Without
        ' this wait, callers would read aid, cidinfo or the title while they may still be
        ' changing.
        WaitFor(Function() Not window.Label2.Visible AndAlso Not window.Timer3.Enabled, "the player to finish loading")
        Return window
    End Function

    ''' <summary>
    ''' Reads a file by name from the program's startup folder. Tests use it to check the HTML and
    ''' XML the player writes there.
    ''' </summary>
    Private Shared Function Page(name As String) As String
        Return File.ReadAllText(Path.Combine(Application.StartupPath, name))
    End Function

    ''' <summary>
    ''' Comparing Uri objects avoids differences in how a path is spelled as a string. The IsBusy
    ''' check makes the wait last until the document has finished loading, not just until navigation
    ''' has started.
    ''' </summary>
    Private Shared Sub WaitForPage(window As player, name As String)
        Dim address As New Uri(Path.Combine(Application.StartupPath, name))
        WaitFor(Function() Not window.WebBrowser1.IsBusy AndAlso address.Equals(window.WebBrowser1.Url), name)
    End Sub

    ''' <summary>
    ''' In these rows, the expected cid is "50", then the last two digits of the av number, then the
    ''' page, with page 1 when the link has no index_N part. For example, av1002/index_3.html gives
    ''' 50023, and av1002/index.html gives 50021. The expected page stays "" unless the link names
    ''' one. Both hosts, a trailing slash and a "?br" query must all parse the same way.
    ''' </summary>
    <Theory>
    <InlineData("http://www.bilibili.com/video/av1002/index_3.html", "1002", "3", "50023")>
    <InlineData("http://www.bilibili.com/video/av1002/index.html", "1002", "", "50021")>
    <InlineData("http://www.bilibili.com/video/av1001/?br", "1001", "", "50011")>
    <InlineData("http://www.bilibili.com/video/av1001", "1001", "", "50011")>
    <InlineData("http://www.bilibili.tv/video/av1001/", "1001", "", "50011")>
    <InlineData("http://www.bilibili.tv/video/av1001", "1001", "", "50011")>
    Public Function EachLinkShapeOpensAPlayerForItsVideoAndPage(link As String, aid As String, p As String, cid As String) As Task
        Return Run(Sub()
                       ' The boxes are prefilled with a different video and page, so values left
                       ' over from before would show up. For example, if the page were not
                       ' cleared, the av1002/index.html row would end with page "2" and cid 50022
                       ' instead of "" and 50021.
                       Home.avbox.Text = "1002"
                       Home.pbox.Text = "2"
                       Dim lookups As Integer = 0
                       ' Counts changes to apiurl while the link is played. The count must be
                       ' exactly one lookup per link. The handler is removed before the asserts,
                       ' so later text changes in this test or in other tests are not counted.
                       Dim count As EventHandler = Sub(sender, e) lookups += 1
                       AddHandler Home.apiurl.TextChanged, count
                       Dim window = Play(link)
                       RemoveHandler Home.apiurl.TextChanged, count
                       Assert.Equal(1, lookups)
                       Assert.Equal(aid, window.aid.Text)
                       Assert.Equal(p, window.p.Text)
                       Assert.Equal(cid, window.cidinfo.Text)
                       ' After handing the link to a player, the home window returns its linkbox
                       ' to the site's front page.
                       WaitFor(Function() Home.linkbox.Text = "http://www.bilibili.com/", "the home window back on its page")
                   End Sub)
    End Function

    <Fact>
    Public Function AVideoLinkOpensAPlayerWithTheVideosInfoAndItsDefaultPage() As Task
        Return Run(Sub()
                       ' With the test's data for av1002, page 2, all the fields shown must match
                       ' the video's info. The menu must also hold one entry per page.
                       Dim window = Play("http://www.bilibili.com/video/av1002/index_2.html")
                       Assert.Equal("1002", window.aid.Text)
                       Assert.Equal("2", window.p.Text)
                       Assert.Equal("50022", window.cidinfo.Text)
                       Assert.Equal("三集连播", window.Text)
                       Assert.Equal("正在播放：三集连播", window.Label1.Text)
                       Assert.Equal("老王", window.upzhu.Text)
                       Assert.Equal("优酷", window.from.Text)
                       Assert.Equal("3", window.allpages.Text)
                       ' The page file is checked before the browser has loaded it, so it has
                       ' already been written when loading ends. The &amp; is the
                       ' attribute-encoded separator in flashvars.
                       Assert.Contains("flashvars=""cid=50022&amp;as_wide=1"" src=""play.swf""", Page("temp.html"))
                       WaitForPage(window, "temp.html")
                       ' The menu text and its three entries follow from allpages being 3.
                       Assert.Equal("换P (共 3 P)", window.换PToolStripMenuItem.Text)
                       Assert.Equal(New String() {"1 P", "2 P", "3 P"}, window.换PToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem)().Select(Function(i) i.Text).ToArray())
                       ' A normal play must not show any message.
                       Assert.Empty(Dialogs)
                   End Sub)
    End Function

    <Fact>
    Public Function DirectEntryLeavesAnEmptyAddressAloneAndPlaysTheNextLink() As Task
        Return Run(Sub()
                       Dim before As Integer = Application.OpenForms.OfType(Of player)().Count()
                       ' The direct-entry menu item opens a Dialog1 in which the user types an
                       ' address.
                       Home.直接输入视频地址网址播放ToolStripMenuItem.PerformClick()
                       Dim entry = Opened(Of Dialog1)()
                       entry.TextBox1.Text = ""
                       entry.OK_Button.PerformClick()
                       ' An empty address should cause nothing, and there is no event to wait for.
                       ' The message loop is pumped for a fixed time, then every piece of state is
                       ' checked as unchanged: linkbox, the home page, the player count and the
                       ' messages.
                       Pump(500)
                       Assert.Equal("", Home.linkbox.Text)
                       Assert.Equal("http://www.bilibili.com/", Home.WebBrowser1.Url.ToString())
                       Assert.Equal(before, Application.OpenForms.OfType(Of player)().Count())
                       Assert.Empty(Dialogs)
                       ' The same dialog, given a real address, must then open a player. The title
                       ' is waited on because it is set after the player appears.
                       Home.直接输入视频地址网址播放ToolStripMenuItem.PerformClick()
                       entry = Opened(Of Dialog1)()
                       entry.TextBox1.Text = "http://www.bilibili.com/video/av1001/"
                       entry.OK_Button.PerformClick()
                       WaitFor(Function() Application.OpenForms.OfType(Of player)().Count() > before, "the player")
                       WaitFor(Function() Opened(Of player)().Text = "春天的猫", "the title")
                   End Sub)
    End Function

    <Fact>
    Public Function AMissingOrUnapprovedVideoOffersTheV2Player() As Task
        Return Run(Sub()
                       ' The answer is queued before the link is set, because the prompt comes up
                       ' during the lookup. Yes accepts the offer of the V2 player (Form7) for
                       ' av1003.
                       Answers.Enqueue(DialogResult.Yes)
                       Home.linkbox.Text = "http://www.bilibili.com/video/av1003/"
                       WaitFor(Function() Opened(Of Form7)() IsNot Nothing, "the V2 player")
                       Assert.Equal("50031", Opened(Of Form7)().cid.Text)
                       Assert.Equal("待审核的视频", Opened(Of Form7)().Label1.Text)
                       ' Exactly one message must have been shown, and it is the offer.
                       Assert.StartsWith("该视频不存在或被删除、未审核", Dialogs.Single())
                       ' The first Form7 is closed here, so the Null checks below test only what
                       ' the second link opened.
                       Opened(Of Form7)().Close()
                       ' Answering No for av9999 must open neither kind of window. The test waits
                       ' for the second message, then pumps for a while, because what it checks is
                       ' that nothing opens.
                       Answers.Enqueue(DialogResult.No)
                       Home.linkbox.Text = "http://www.bilibili.com/video/av9999/"
                       WaitFor(Function() Dialogs.Count = 2, "the second offer")
                       Pump(500)
                       Assert.Null(Opened(Of Form7)())
                       Assert.Null(Opened(Of player)())
                   End Sub)
    End Function

    ''' <summary>
    ''' Both a rate-limited lookup (1004) and a refused one (1005) ask whether to play anyway. Yes
    ''' opens a player whose cidinfo is the literal "&lt;/info&gt;", with the av number kept.
    ''' </summary>
    <Theory>
    <InlineData("1004", "解析速度过快")>
    <InlineData("1005", "解析服务器拒绝请求")>
    Public Function ALimitedOrRefusedLookupCanForcePlay(aid As String, message As String) As Task
        Return Run(Sub()
                       Answers.Enqueue(DialogResult.Yes)
                       Dim window = Play("http://www.bilibili.com/video/av" & aid & "/")
                       Assert.StartsWith(message, Dialogs.Single())
                       Assert.Equal("</info>", window.cidinfo.Text)
                       Assert.Equal(aid, window.aid.Text)
                       ' Answering No for the same video in its other link shape must leave the
                       ' first player as the one found, with no new one in its place.
                       Answers.Enqueue(DialogResult.No)
                       Home.linkbox.Text = "http://www.bilibili.com/video/av" & aid
                       WaitFor(Function() Dialogs.Count = 2, "the second prompt")
                       Pump(500)
                       Assert.Same(window, Opened(Of player)())
                   End Sub)
    End Function

    <Fact>
    Public Function ALiveRoomLinkOpensTheRoomWithItsCid() As Task
        Return Run(Sub()
                       ' A live-room link sets both the room and the cid fields from the room
                       ' number, here 5440 and 75440.
                       Home.linkbox.Text = "http://live.bilibili.com/5440"
                       Dim room = Opened(Of live)()
                       Assert.Equal("75440", room.cid.Text)
                       Assert.Equal("5440", room.aid.Text)
                       ' WebBrowser.Url is Nothing until the first navigation, hence the null
                       ' check before EndsWith.
                       WaitFor(Function() room.WebBrowser1.Url IsNot Nothing AndAlso room.WebBrowser1.Url.ToString().EndsWith("room_id=5440&cid=75440"), "the room's player")
                   End Sub)
    End Function

    ''' <summary>
    ''' The rows pick the page file: tempbq.html for 1006, 1007 and 1009 when the country is "中国",
    ''' and temp.html otherwise. For 1009, the country alone switches both the title prefix and the
    ''' page.
    ''' </summary>
    <Theory>
    <InlineData("1006", "", "『智能修复』 移动源的番", "爱奇艺", "tempbq.html")>
    <InlineData("1007", "", "『海外源』 海外的番", "爱奇艺", "tempbq.html")>
    <InlineData("1008", "", "乐视云的番", "乐视云", "temp.html")>
    <InlineData("1009", "", "『海外专享』 正版新番 第1话", "BiliBili", "temp.html")>
    <InlineData("1009", "中国", "『承包播放器』 正版新番 第1话", "BiliBili", "tempbq.html")>
    <InlineData("1010", "", "会员专享", "只有会员才能知道的世界", "temp.html")>
    Public Function EachSourceGetsItsPlayerAndTitle(aid As String, country As String, title As String, source As String, pageName As String) As Task
        Return Run(Sub()
                       ' The country is reset in Finally, so a failed assert cannot leave a
                       ' country set for later tests.
                       Home.country.Text = country
                       Try
                           Dim window = Play("http://www.bilibili.com/video/av" & aid & "/")
                           Assert.Equal(title, window.Text)
                           Assert.Equal("正在播放：" & title, window.Label1.Text)
                           Assert.Equal(source, window.from.Text)
                           WaitForPage(window, pageName)
                           ' Whatever cidinfo holds must be written into the chosen page.
                           Assert.Contains(window.cidinfo.Text, Page(pageName))
                           ' Each of these controls must be visible for exactly one case: 黑屏错误
                           ' only for 1008, mletv only for 1006, and Button4 only when the country
                           ' is "中国".
                           Assert.Equal(aid = "1008", window.黑屏错误.Visible)
                           Assert.Equal(aid = "1006", window.mletv.Visible)
                           Assert.Equal(country = "中国", window.Button4.Visible)
                       Finally
                           Home.country.Text = ""
                       End Try
                   End Sub)
    End Function

    <Fact>
    Public Function ReparseAndPageSwitchReloadTheInfoThroughTheParser() As Task
        Return Run(Sub()
                       ' cidinfo is set to "1" below, so the wait can pass only after the reparse
                       ' has written a new value. Timer1 stopping marks the end of that reparse.
                       Dim window = Play("http://www.bilibili.com/video/av1002/index_1.html")
                       window.cidinfo.Text = "1"
                       window.重新解析重新调用BIPCToolStripMenuItem.PerformClick()
                       WaitFor(Function() window.cidinfo.Text = "50021" AndAlso Not window.Timer1.Enabled, "the reparse")
                       ' The reparse requests XML for page 1 of av1002, and the parser's answer is
                       ' saved as api.xml.
                       Assert.Contains("api.videoparser.example/view.php?type=xml&page=1&id=1002", window.WebBrowser2.Url.ToString())
                       Assert.Contains("<cid>50021</cid>", Page("api.xml"))
                       ' DropDownItems(2) is the third entry, so the page becomes 3 and the cid
                       ' 50023. Both the page file and the label must follow.
                       window.换PToolStripMenuItem.DropDownItems(2).PerformClick()
                       WaitFor(Function() window.cidinfo.Text = "50023" AndAlso Not window.Timer1.Enabled, "page 3")
                       Assert.Equal("3", window.p.Text)
                       WaitForPage(window, "temp.html")
                       Assert.Contains("cid=50023&amp;", Page("temp.html"))
                       Assert.Equal("正在播放：三集连播", window.Label1.Text)
                       ' The reload button reparses too. Here it must finish with both timers
                       ' stopped and leave the cid of page 3 unchanged.
                       window.reload.PerformClick()
                       WaitFor(Function() Not window.Timer2.Enabled AndAlso Not window.Timer1.Enabled, "the reload button's reparse")
                       Assert.Equal("50023", window.cidinfo.Text)
                   End Sub)
    End Function

    <Fact>
    Public Function TheOtherPlayersWriteAndOpenTheirPages() As Task
        Return Run(Sub()
                       Dim window = Play("http://www.bilibili.com/video/av1002/index_2.html")
                       ' Each player switch rewrites temp.html during the click itself, since the
                       ' file is checked right after it without waiting. The mini player's page
                       ' uses the av number and the page, not the cid.
                       window.切换到承包播放器BiliBiliToolStripMenuItem.PerformClick()
                       Assert.Contains("cid=50022&amp;as_wide=1"" src=""cb.swf""", Page("temp.html"))
                       Assert.Equal("『承包播放器』 三集连播", window.Text)
                       window.切换迷你播放器不能发弹幕ToolStripMenuItem.PerformClick()
                       Assert.Contains("src=""http://share.acg.tv/flash.swf"" flashvars=""aid=1002&page=2""", Page("temp.html"))
                       Assert.Equal("正在播放：『迷你』 三集连播", window.Label1.Text)
                       window.切换到原版ToolStripMenuItem.PerformClick()
                       Assert.Contains("src=""play.swf""", Page("temp.html"))
                       ' Waiting for the first load keeps the append below from racing the
                       ' browser's read of the file.
                       WaitForPage(window, "temp.html")
                       ' A marker is appended to the file before the reload. DocumentText ending
                       ' with that marker shows the page was read from disk again.
                       File.AppendAllText(Path.Combine(Application.StartupPath, "temp.html"), "<!-- saved again -->")
                       window.重新加载ToolStripMenuItem.PerformClick()
                       WaitFor(Function() window.WebBrowser1.DocumentText.EndsWith("<!-- saved again -->"), "the refreshed page")
                   End Sub)
    End Function

    <Fact>
    Public Function CommentsOpenAndClose() As Task
        Return Run(Sub()
                       Dim window = Play("http://www.bilibili.com/video/av1002/")
                       ' Button7 toggles comments. Opening shows GroupBox1, writes com.htm
                       ' pointing at the video's comment anchor and loads it in WebBrowser3.
                       ' Closing hides the group and blanks that browser.
                       window.Button7.PerformClick()
                       Assert.True(window.GroupBox1.Visible)
                       Assert.Equal("收起评论", window.Button7.Text)
                       Assert.Contains("src=""http://www.bilibili.com/video/av1002/#comment""", Page("com.htm"))
                       WaitFor(Function() Not window.WebBrowser3.IsBusy AndAlso window.WebBrowser3.Url.ToString().EndsWith("com.htm"), "the comments page")
                       window.Button7.PerformClick()
                       Assert.False(window.GroupBox1.Visible)
                       Assert.Equal("展开评论", window.Button7.Text)
                       WaitFor(Function() window.WebBrowser3.Url.ToString() = "about:blank", "the blank page")
                   End Sub)
    End Function

    <Fact>
    Public Function TheInfoDialogAndTheMenusOpenTheirPages() As Task
        Return Run(Sub()
                       Dim window = Play("http://www.bilibili.com/video/av1002/index_2.html")
                       ' Button8 and the info menu item must show the same info message.
                       ' Dialogs(0) therefore stands for both.
                       window.Button8.PerformClick()
                       window.视频信息ToolStripMenuItem.PerformClick()
                       Assert.Equal(2, Dialogs.Count)
                       Assert.Equal(Dialogs(0), Dialogs(1))
                       Assert.Contains("视频名称：三集连播", Dialogs(0))
                       Assert.Contains("弹幕ID：50022  视频源：优酷", Dialogs(0))
                       Assert.Contains("UP主：老王  投稿时间：2016-04-02 08:30  分类：动画", Dialogs(0))
                       Assert.Contains("总P数：3  当前P数：2", Dialogs(0))
                       Assert.Equal("用首页窗口进入UP主：老王 的空间", window.在首页窗口访问UPToolStripMenuItem.Text)
                       ' This menu item takes the home window to the uploader's space. The
                       ' expected address ends with 2002.
                       window.在首页窗口访问UPToolStripMenuItem.PerformClick()
                       WaitFor(Function() Home.linkbox.Text = "http://space.bilibili.com/2002", "the uploader's space")
                       ' These three items open pages outside the program. The addresses are
                       ' sorted before comparing because the order they arrive in is not fixed.
                       window.去BiliBiliToolStripMenuItem.PerformClick()
                       window.下载视频音乐QwQToolStripMenuItem.PerformClick()
                       window.我要反馈加QQ群123347089ToolStripMenuItem.PerformClick()
                       WaitFor(Function() OpenedAddresses().Length = 3, "three pages in the default browser")
                       Assert.Equal(New String() {"http://shang.qq.com/wpa/qunwpa?idkey=YOUR_QQ_GROUP_KEY", "http://www.bilibili.com/video/av1002", "http://www.bilibilijj.com/video/av1002"}, OpenedAddresses().OrderBy(Function(a) a).ToArray())
                       window.PC客户端ToolStripMenuItem.PerformClick()
                       Assert.NotNull(Opened(Of Form4)())
                       ' With upmid and aid cleared, the same two menu items show one message each
                       ' instead of opening anything. Skip(2) passes over the two info messages.
                       window.upmid.Text = ""
                       window.aid.Text = ""
                       window.在首页窗口访问UPToolStripMenuItem.PerformClick()
                       window.去BiliBiliToolStripMenuItem.PerformClick()
                       Assert.Equal(New String() {"额。。。客户端开小差没有获取到UP主账号", "额。。。客户端开小差没有获取到AV号"}, Dialogs.Skip(2).ToArray())
                   End Sub)
    End Function

    <Fact>
    Public Function TheTitleBarControlsTheWindow() As Task
        Return Run(Sub()
                       Dim window = Play("http://www.bilibili.com/video/av1001/")
                       ' Button5 toggles TopMost and changes its own text while pinned.
                       window.Button5.PerformClick()
                       Assert.True(window.TopMost)
                       Assert.Equal("取消", window.Button5.Text)
                       window.Button5.PerformClick()
                       Assert.False(window.TopMost)
                       ' A trackbar value of 40 must give an opacity of 0.6, compared to two
                       ' decimal places.
                       window.TrackBar1.Value = 40
                       Assert.Equal(0.6, window.Opacity, 2)
                       window.re.PerformClick()
                       Assert.True(window.iku.Visible)
                       Assert.Equal("▲", window.re.Text)
                       window.iku.Close()
                       window.黑屏错误.PerformClick()
                       Assert.True(window.ContextMenuStrip1.Visible)
                       window.ContextMenuStrip1.Close()
                       ' At 500 by 300, Button7 and Button8 are hidden. Growing the window back to
                       ' 700 by 420 shows Button7 again.
                       window.Size = New Size(500, 300)
                       Assert.False(window.Button7.Visible)
                       Assert.False(window.Button8.Visible)
                       window.Size = New Size(700, 420)
                       Assert.True(window.Button7.Visible)
                       window.Button2.PerformClick()
                       ' Maximizing is checked against the primary screen's full bounds, not its
                       ' working area.
                       WaitFor(Function() window.Bounds.Size = Screen.PrimaryScreen.Bounds.Size, "the maximized window")
                       window.Button3.PerformClick()
                       WaitFor(Function() window.WindowState = FormWindowState.Minimized, "the minimized window")
                       ' Button1 must dispose the window during the click itself, since IsDisposed
                       ' is checked with no wait.
                       window.Button1.PerformClick()
                       Assert.True(window.IsDisposed)
                   End Sub)
    End Function

End Class
