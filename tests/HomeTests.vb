Imports System.Threading.Tasks
Imports BiliPlayer

''' <summary>
''' Each test hands its body to Run, which starts it on the home window's thread once that thread's
''' message loop is idle. Before the body runs, Reset closes leftover windows, clears Dialogs,
''' Answers and the launcher log, and loads the home page twice. Home is read anew in every test
''' because a test that closes the window makes the next Run wait for a new one.
''' </summary>
Public Class HomeTests

    Private Shared Sub Browse(url As String)
        Home.WebBrowser1.Navigate(url)
        WaitFor(Function() Not Home.WebBrowser1.IsBusy AndAlso Home.WebBrowser1.Url IsNot Nothing AndAlso Home.WebBrowser1.Url.ToString() = url, url)
    End Sub

    <Fact>
    Public Function StartShowsTheHomeWindowWithTheHomePageAndTheAccountState() As Task
        Return Run(Sub()
                       ' The window may still be showing or loading when the test starts, so the
                       ' test waits for both visibility and address before reading the page text.
                       ' The title checked is one that the server's home page lists from the data
                       ' file's videos.
                       WaitFor(Function() Home.Visible AndAlso Home.linkbox.Text = "http://www.bilibili.com/", "the home page")
                       Assert.Contains("春天的猫", Home.WebBrowser1.DocumentText)
                       ' The account state comes from the server's user.php answer, which carries
                       ' the data's level, and not from the page, so it gets its own wait.
                       WaitFor(Function() Home.level.Text = "4", "the account state")
                       Assert.True(Home.你好呀ToolStripMenuItem.Available)
                       Assert.False(Home.登陆ToolStripMenuItem.Available)
                       Assert.Equal("会员中心 UID:10086", Home.会员中心ToolStripMenuItem.Text)
                       ' Any message box raised while starting would have been recorded by the
                       ' harness's watcher and would fail this check.
                       Assert.Empty(Dialogs)
                   End Sub)
    End Function

    <Fact>
    Public Function ANarrowWindowSwitchesToTheCompactLayoutAndBack() As Task
        Return Run(Sub()
                       ' No wait follows either width change, so the layout must switch inside the
                       ' resize that setting Width raises. These checks treat 500 as narrow and
                       ' 960 as wide.
                       Home.Width = 500
                       Assert.Equal(Color.Black.ToArgb(), Home.BackColor.ToArgb())
                       Assert.False(Home.Button7.Visible)
                       Assert.False(Home.avbox.Visible)
                       Assert.Equal("正常模式", Home.Button5.Text)
                       Home.Width = 960
                       ' Back in the wide layout the colour is the pink (255, 116, 162), Button7
                       ' shows again and Button5 gets back its wide-layout text.
                       Assert.Equal(Color.FromArgb(255, 116, 162).ToArgb(), Home.BackColor.ToArgb())
                       Assert.True(Home.Button7.Visible)
                       Assert.Equal("赞助作者", Home.Button5.Text)
                   End Sub)
    End Function

    <Fact>
    Public Function TitleBarButtonsMaximizeMinimizeAndClose() As Task
        Return Run(Sub()
                       Home.Button2.PerformClick()
                       ' Maximizing is checked by comparing the size with the primary screen, not
                       ' by WindowState, and by the border being removed.
                       WaitFor(Function() Home.Bounds.Size = Screen.PrimaryScreen.Bounds.Size, "the maximized window")
                       Assert.Equal(FormBorderStyle.None, Home.FormBorderStyle)
                       Home.Button3.PerformClick()
                       WaitFor(Function() Home.WindowState = FormWindowState.Minimized, "the minimized window")
                       ' The close is checked right after the click, so it must dispose the window
                       ' before the click returns. The next test's Run then waits up to 30 seconds
                       ' for a new home window.
                       Home.Button1.PerformClick()
                       Assert.True(Home.IsDisposed)
                   End Sub)
    End Function

    <Fact>
    Public Function TheSitesSearchPageStepsBackAndOpensTheSearchForm() As Task
        Return Run(Sub()
                       ' The search address is loaded straight into the home browser. The test
                       ' expects Form3 to open and the browser to step back to the home page,
                       ' which Reset loaded twice so that the step back has it to land on.
                       Home.WebBrowser1.Navigate("http://www.bilibili.com/search")
                       WaitFor(Function() Opened(Of Form3)() IsNot Nothing, "the search form")
                       WaitFor(Function() Not Home.WebBrowser1.IsBusy AndAlso Home.WebBrowser1.Url.ToString() = "http://www.bilibili.com/", "the step back")
                   End Sub)
    End Function

    <Fact>
    Public Function TheSearchFormOpensTheResultsInTheHomeWindow() As Task
        Return Run(Sub()
                       Home.搜索ToolStripMenuItem.PerformClick()
                       Dim search = Opened(Of Form3)()
                       search.TextBox1.Text = "猫"
                       search.Button1.PerformClick()
                       ' Waits for any address containing "search" and only then checks the exact
                       ' one.
                       WaitFor(Function() Not Home.WebBrowser1.IsBusy AndAlso Home.WebBrowser1.Url.ToString().Contains("search"), "the results")
                       ' OriginalString is compared rather than ToString, which would unescape the
                       ' keyword, so the check fixes the lower-case percent escapes that the
                       ' program wrote.
                       Assert.Equal("http://www.bilibili.com/search?keyword=%e7%8c%ab", Home.WebBrowser1.Url.OriginalString)
                       ' The server lists only videos whose title contains the keyword. A title
                       ' with it appears, and one without it is left out.
                       Assert.Contains("春天的猫", Home.WebBrowser1.DocumentText)
                       Assert.DoesNotContain("三集连播", Home.WebBrowser1.DocumentText)
                   End Sub)
    End Function

    <Fact>
    Public Function BackAndHomeNavigateTheHomeBrowser() As Task
        Return Run(Sub()
                       ' Browse first puts the home page at the top of the history, so the single
                       ' step back from the history page lands on it. The account pages are not in
                       ' the server's data and get its not-found reply; the test only follows the
                       ' addresses.
                       Browse("http://www.bilibili.com/")
                       Browse("http://www.bilibili.com/account/history")
                       Home.back.PerformClick()
                       WaitFor(Function() Home.linkbox.Text = "http://www.bilibili.com/", "the step back")
                       Browse("http://www.bilibili.com/account/dynamic")
                       Home.回首页ToolStripMenuItem.PerformClick()
                       WaitFor(Function() Home.linkbox.Text = "http://www.bilibili.com/", "the home page")
                   End Sub)
    End Function

    <Fact>
    Public Function TheUpdateCheckComparesTheServersVersion() As Task
        Return Run(Sub()
                       ' The first click finds the data's version, 1.0.1, which differs from the
                       ' program's 1.0.0 shown in the about box, and opens UPDATA.
                       Home.去看看有没有更新ToolStripMenuItem.PerformClick()
                       Assert.NotNull(Opened(Of UPDATA)())
                       Opened(Of UPDATA)().Close()
                       ' WithData restores the file as soon as the click returns, and the server
                       ' reads the file on every request. The version must therefore be fetched
                       ' during the click itself, and the up-to-date message is only waited for
                       ' afterwards.
                       WithData("<version>1.0.1</version>", "<version>1.0.0</version>",
                                Sub() Home.去看看有没有更新ToolStripMenuItem.PerformClick())
                       WaitFor(Function() Dialogs.Contains("乃已经是最高版本啦~"), "the up-to-date message")
                       Assert.Null(Opened(Of UPDATA)())
                       ' Replacing the version element with nothing makes the server answer 404,
                       ' which gives the retry prompt. The harness answers that Yes/No box with
                       ' No, so no retry follows.
                       WithData("<version>1.0.1</version>", "",
                                Sub() Home.去看看有没有更新ToolStripMenuItem.PerformClick())
                       WaitFor(Function() Dialogs.Contains("检查更新时出错" & vbCrLf & "是否重试？"), "the retry prompt")
                   End Sub)
    End Function

    <Fact>
    Public Function TheUpdateButtonOpensUpdataWhoseButtonOpensTheDownloadPage() As Task
        Return Run(Sub()
                       ' The button of UPDATA sends the download page to the launcher, whose log
                       ' the harness reads, and not to a browser of the program.
                       Home.Button4.PerformClick()
                       Opened(Of UPDATA)().Button1.PerformClick()
                       WaitFor(Function() OpenedAddresses().Contains("http://update.videoclient.example/"), "the download page")
                   End Sub)
    End Function

    <Fact>
    Public Function DownloadsAskForAnAvNumberThenOpenTheDownloadPages() As Task
        Return Run(Sub()
                       ' With an empty av box, each of the two items gives the prompt once, and
                       ' the home window stays open.
                       Home.avbox.Text = ""
                       Home.下载视频音乐QwQToolStripMenuItem.PerformClick()
                       Home.下载视频音乐QwQToolStripMenuItem1.PerformClick()
                       Assert.Equal(New String() {"请先输入AV号", "请先输入AV号"}, Dialogs.ToArray())
                       Assert.True(Home.Visible)
                       Home.avbox.Text = "1001"
                       Home.下载视频音乐QwQToolStripMenuItem.PerformClick()
                       Home.下载视频音乐QwQToolStripMenuItem1.PerformClick()
                       ' Both addresses go to the launcher. The test waits on the count of log
                       ' lines, and sorting makes the check hold in whichever order the lines were
                       ' written.
                       WaitFor(Function() OpenedAddresses().Length = 2, "two download pages")
                       Assert.Equal(New String() {"http://bilibilijj.jjdouga.com/video/av1001", "http://www.bilibilijj.com/video/av1001"}, OpenedAddresses().OrderBy(Function(a) a).ToArray())
                   End Sub)
    End Function

    <Fact>
    Public Function TheDirectLinkOpensTheVideoFileOfThePage() As Task
        Return Run(Sub()
                       Home.avbox.Text = ""
                       Home.版权番直链下载通道ToolStripMenuItem.PerformClick()
                       ' Dialogs holds only this prompt because Reset cleared it. The later box in
                       ' this test is checked with Last.
                       Assert.Equal(New String() {"请先输入AV号"}, Dialogs.ToArray())
                       Home.avbox.Text = "1001"
                       ' An empty page box is taken as page 1, which gives the "1001-1" file; 1002
                       ' with page 3 gives "1002-3".
                       Home.pbox.Text = ""
                       Home.版权番直链下载通道ToolStripMenuItem.PerformClick()
                       Home.avbox.Text = "1002"
                       Home.pbox.Text = "3"
                       Home.版权番直链下载通道ToolStripMenuItem.PerformClick()
                       WaitFor(Function() OpenedAddresses().Length = 2, "two video files")
                       Assert.Equal(New String() {"http://cn-video.example/1001-1.mp4", "http://cn-video.example/1002-3.mp4"}, OpenedAddresses().OrderBy(Function(a) a).ToArray())
                       ' 9999 names no video in the data, so the lookup fails and the error text
                       ' is the newest box.
                       Home.avbox.Text = "9999"
                       Home.版权番直链下载通道ToolStripMenuItem.PerformClick()
                       Assert.Equal("解析视频信息出错", Dialogs.Last())
                   End Sub)
    End Function

    <Fact>
    Public Function NewBLooksUpTheHtml5PagesCidAndOpensThePlayer() As Task
        Return Run(Sub()
                       ' cidbox is emptied so that the first lookup works from the av and page
                       ' boxes alone.
                       Home.cidbox.Text = ""
                       Home.avbox.Text = "1002"
                       Home.pbox.Text = "2"
                       Home.新BToolStripMenuItem.PerformClick()
                       ' watchcidbox is checked right after the click, so the lookup finishes
                       ' before the click returns. The player address then loads with aid, cid and
                       ' page.
                       Assert.Equal("50022", Home.watchcidbox.Text)
                       WaitFor(Function() Home.WebBrowser1.Url.ToString() = "http://static.hdslb.com/play.swf?aid=1002&cid=50022&page=2&as_wide=1", "the player address")
                       ' A cid typed into cidbox does not win: with page 1, the looked-up 50021
                       ' replaces the typed 50023, both in watchcidbox and in the address.
                       Home.cidbox.Text = "50023"
                       Home.pbox.Text = "1"
                       Home.新BToolStripMenuItem.PerformClick()
                       Assert.Equal("50021", Home.watchcidbox.Text)
                       WaitFor(Function() Home.WebBrowser1.Url.ToString() = "http://static.hdslb.com/play.swf?aid=1002&cid=50021&page=1&as_wide=1", "the player address for the looked-up cid")
                       Home.avbox.Text = "9999"
                       Home.新BToolStripMenuItem.PerformClick()
                       ' The failed lookup for 9999 is the only box in this test, so the two good
                       ' lookups raised none.
                       Assert.Equal(New String() {"解析视频信息出错"}, Dialogs.ToArray())
                   End Sub)
    End Function

    <Fact>
    Public Function TheCidFormPlaysTheCidInTheHomeWindow() As Task
        Return Run(Sub()
                       Home.avbox.Text = "1001"
                       Home.pbox.Text = ""
                       Home.cidbox.Text = ""
                       ' Form8 takes a cid by hand. Its OK button copies the cid into the home
                       ' cidbox and plays it with the av number, and the empty page box becomes
                       ' page=1 in the address.
                       Home.CIDToolStripMenuItem.PerformClick()
                       Dim form = Opened(Of Form8)()
                       form.TextBox1.Text = "50011"
                       form.OK_Button.PerformClick()
                       Assert.Equal("50011", Home.cidbox.Text)
                       ' The player host here is not the one that the 新B item's addresses use.
                       WaitFor(Function() Home.WebBrowser1.Url.ToString() = "https://static-s.bilibili.com/play.swf?aid=1001&cid=50011&page=1&as_wide=1", "the player address")
                   End Sub)
    End Function

    <Fact>
    Public Function TheAidToolExplainsItselfOrPlaysInTheV2Player() As Task
        Return Run(Sub()
                       Home.avbox.Text = ""
                       Home.AIDToolStripMenuItem.PerformClick()
                       ' With no av number the item only explains itself, in exactly one box.
                       Assert.StartsWith("本功能已经上线！", Dialogs.Single())
                       Home.avbox.Text = "1003"
                       Home.pbox.Text = ""
                       ' The server answers an empty page number with the video's first page.
                       Home.AIDToolStripMenuItem.PerformClick()
                       ' Opened returns the most recently opened form of the type, so after the
                       ' second click the later Form7, for 9999, is the one checked.
                       Dim v2 = Opened(Of Form7)()
                       Assert.Equal("50031", v2.cid.Text)
                       Assert.Equal("待审核的视频", v2.Text)
                       WaitFor(Function() v2.WebBrowser1.Url IsNot Nothing AndAlso v2.WebBrowser1.Url.ToString() = "http://static.hdslb.com/play.swf?cid=50031", "the V2 player")
                       ' For an unknown video the V2 form still opens, with the text "null" as its
                       ' cid and with its default title.
                       Home.avbox.Text = "9999"
                       Home.AIDToolStripMenuItem.PerformClick()
                       Assert.Equal("null", Opened(Of Form7)().cid.Text)
                       Assert.Equal("正在使用 BiliPlayer V2 测试版", Opened(Of Form7)().Text)
                   End Sub)
    End Function

    <Fact>
    Public Function ZoomSetsTheStyleOfThePagesBody() As Task
        Return Run(Sub()
                       ' The home page is loaded anew so that Document.Body is that page's body.
                       ' Each zoom item is checked by the exact style text it sets, with no wait.
                       Browse("http://www.bilibili.com/")
                       Home.ToolStripMenuItem4.PerformClick()
                       Assert.Equal("zoom:125%", Home.WebBrowser1.Document.Body.Style)
                       Home.默认ToolStripMenuItem.PerformClick()
                       Assert.Equal("zoom:100%", Home.WebBrowser1.Document.Body.Style)
                   End Sub)
    End Function

    <Fact>
    Public Function TheAccountMenuFollowsTheAccountStateAndOpensItsPages() As Task
        Return Run(Sub()
                       ' Flipping the login attribute makes the server's user.php answer signed
                       ' out. The reload through WebBrowser3 is waited for inside WithData because
                       ' the file is restored when the action returns.
                       WithData("login=""true""", "login=""false""",
                                Sub()
                                    Home.WebBrowser3.Navigate("http://api.videoclient.example/user.php?type=xml")
                                    WaitFor(Function() Home.login.Text = "false", "the signed-out state")
                                End Sub)
                       Assert.True(Home.登陆ToolStripMenuItem.Available)
                       Assert.False(Home.注销ToolStripMenuItem.Available)
                       Assert.Equal("会员中心 (未登录)", Home.会员中心ToolStripMenuItem.Text)
                       Dim signedOut As New Dictionary(Of ToolStripItem, String) From {
                           {Home.登陆ToolStripMenuItem, "https://account.bilibili.com/login"},
                           {Home.注册ToolStripMenuItem, "https://account.bilibili.com/register/phone"},
                           {Home.找回密码ToolStripMenuItem, "https://account.bilibili.com/resetpwd"}}
                       ' Each signed-out item is clicked in turn and must bring the home address
                       ' to its page. The lambda reads this pass's page because For Each gives
                       ' each pass its own variable.
                       For Each page In signedOut
                           page.Key.PerformClick()
                           WaitFor(Function() Home.linkbox.Text = page.Value, page.Value)
                       Next
                       ' country is filled before the signed-in reload, and the greeting checked
                       ' below holds the data's level 4. It is emptied at the end because Reset
                       ' leaves it as set.
                       Home.country.Text = "中国"
                       Home.WebBrowser3.Navigate("http://api.videoclient.example/user.php?type=xml")
                       WaitFor(Function() Home.login.Text = "true", "the signed-in state")
                       Assert.Equal("你好呀~ 4 小电视", Home.你好呀ToolStripMenuItem.Text)
                       Assert.True(Home.注销ToolStripMenuItem.Available)
                       Assert.False(Home.登陆ToolStripMenuItem.Available)
                       Dim signedIn As New Dictionary(Of ToolStripItem, String) From {
                           {Home.会员中心ToolStripMenuItem1, "http://member.bilibili.com/"},
                           {Home.账户中心ToolStripMenuItem, "https://account.bilibili.com/"},
                           {Home.播放历史ToolStripMenuItem, "http://www.bilibili.com/account/history"},
                           {Home.收藏夹ToolStripMenuItem, "http://member.bilibili.com/#favorite_manage"},
                           {Home.关注ToolStripMenuItem, "http://member.bilibili.com/#friend_manage"},
                           {Home.信息动态ToolStripMenuItem, "http://www.bilibili.com/account/dynamic"},
                           {Home.我的私信ToolStripMenuItem, "http://member.bilibili.com/#message"},
                           {Home.视频投稿ToolStripMenuItem, "http://member.bilibili.com/#video_submit"},
                           {Home.注销ToolStripMenuItem, "https://account.bilibili.com/login?act=exit"}}
                       ' The sign-out entry comes last, so no later click depends on the signed-in
                       ' menus staying in place.
                       For Each page In signedIn
                           page.Key.PerformClick()
                           WaitFor(Function() Home.linkbox.Text = page.Value, page.Value)
                       Next
                       Home.country.Text = ""
                   End Sub)
    End Function

    <Fact>
    Public Function DebugModeShowsAndHidesTheDebugControls() As Task
        Return Run(Sub()
                       ' When switched on, the debug item's check state is Indeterminate, not
                       ' Checked.
                       Home.开启ToolStripMenuItem.PerformClick()
                       Assert.True(Home.linkbox.Visible)
                       Assert.True(Home.WebBrowser2.Visible)
                       Assert.True(Home.弹出推送ToolStripMenuItem.Available)
                       Assert.Equal(CheckState.Indeterminate, Home.开启ToolStripMenuItem.CheckState)
                       Home.关闭ToolStripMenuItem.PerformClick()
                       Assert.False(Home.linkbox.Visible)
                       Assert.False(Home.WebBrowser2.Visible)
                       Assert.False(Home.弹出推送ToolStripMenuItem.Available)
                       Assert.Equal(CheckState.Unchecked, Home.开启ToolStripMenuItem.CheckState)
                       ' Dialogs stays empty until this item, so Single also proves that switching
                       ' debug mode on and off raised no box.
                       Home.调试模式有什么用ToolStripMenuItem.PerformClick()
                       Assert.StartsWith("调试模式用于开发者进行软件调试使用", Dialogs.Single())
                   End Sub)
    End Function

    <Fact>
    Public Function PushOpensThePushPage() As Task
        Return Run(Sub()
                       Home.弹出推送ToolStripMenuItem.PerformClick()
                       ' The push page wraps the data file's push text, and the test waits for
                       ' that text in Form9's browser.
                       WaitFor(Function() Opened(Of Form9)().WebBrowser1.DocumentText.Contains("新版本上线啦"), "the push page")
                       Opened(Of Form9)().Close()
                       ' Writing "1" into the push box opens Form9 at once, without a click. The
                       ' box is emptied again because Reset does not touch it.
                       Home.push.Text = "1"
                       Assert.NotNull(Opened(Of Form9)())
                       Home.push.Text = ""
                   End Sub)
    End Function

    <Fact>
    Public Function TheInfoAndHelpItemsOpenTheirFormsAndTheFeedbackPage() As Task
        Return Run(Sub()
                       Home.关于ToolStripMenuItem.PerformClick()
                       ' The version shown, 1.0.0, is the one the update test writes into the data
                       ' to get the up-to-date message.
                       Assert.Contains("1.0.0", Opened(Of Form5)().Label1.Text)
                       ' Each help item opens Form2, which is closed before the next click so that
                       ' Opened cannot find the earlier one.
                       For Each item In New ToolStripItem() {Home.无法搜索看专题和个人中心ToolStripMenuItem, Home.我要帮助开发者ToolStripMenuItem}
                           item.PerformClick()
                           Assert.NotNull(Opened(Of Form2)())
                           Opened(Of Form2)().Close()
                       Next
                       ' Button5, in the wide layout, opens Form2 too. That form is left open, and
                       ' the terms box that follows is the only dialog.
                       Home.Button5.PerformClick()
                       Assert.NotNull(Opened(Of Form2)())
                       Home.使用条款ToolStripMenuItem.PerformClick()
                       Assert.StartsWith("和谐视频强力破解功能使用条款", Dialogs.Single())
                       Home.我要反馈ToolStripMenuItem.PerformClick()
                       ' The feedback page goes to the launcher, not to a browser of the program.
                       WaitFor(Function() OpenedAddresses().Contains("http://shang.qq.com/wpa/qunwpa?idkey=YOUR_GROUP_IDKEY"), "the feedback page")
                       ' OnMouseMove and OnMouseLeave are protected, so they are called through
                       ' reflection to raise the button's hover events. The fore colour turns dark
                       ' red on hover and the light yellow (255, 255, 128) on leave.
                       Dim hover = GetType(Control).GetMethod("OnMouseMove", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                       hover.Invoke(Home.Button5, {New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0)})
                       Assert.Equal(Color.DarkRed.ToArgb(), Home.Button5.ForeColor.ToArgb())
                       GetType(Control).GetMethod("OnMouseLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Home.Button5, {EventArgs.Empty})
                       Assert.Equal(Color.FromArgb(255, 255, 128).ToArgb(), Home.Button5.ForeColor.ToArgb())
                   End Sub)
    End Function

End Class
