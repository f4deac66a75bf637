Imports System.Threading.Tasks
Imports BiliPlayer

Public Class PlayerTests

    ''' <summary>
    ''' Puts a link into the home window and waits for the player it opens to load.
    ''' </summary>
    Friend Shared Function Play(link As String) As player
        Dim before As Integer = Application.OpenForms.OfType(Of player)().Count()
        Home.linkbox.Text = link
        WaitFor(Function() Application.OpenForms.OfType(Of player)().Count() > before, "a player for " & link)
        Dim window As player = Opened(Of player)()
        WaitFor(Function() Not window.Label2.Visible, "the player to finish loading")
        Return window
    End Function

    <Fact>
    Public Function AVideoLinkOpensAPlayerWithTheVideosInfoAndItsDefaultPage() As Task
        Return Run(Sub()
                Dim window = Play("http://www.bilibili.com/video/av1002/index_2.html")
                Assert.Equal("1002", window.aid.Text)
                Assert.Equal("2", window.p.Text)
                Assert.Equal("50022", window.cidinfo.Text)
                Assert.Equal("三集连播", window.Text)
                Assert.Equal("正在播放：三集连播", window.Label1.Text)
                Assert.Equal("老王", window.upzhu.Text)
                Assert.Equal("优酷", window.from.Text)
                Assert.Equal("3", window.allpages.Text)
                Dim page As String = File.ReadAllText(Path.Combine(Application.StartupPath, "temp.html"))
                Assert.Contains("flashvars=""cid=50022&amp;as_wide=1"" src=""play.swf""", page)
                Assert.Equal(New Uri(Path.Combine(Application.StartupPath, "temp.html")), window.WebBrowser1.Url)
                Assert.Equal(New String() {"1 P", "2 P", "3 P"}, window.换PToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem)().Select(Function(i) i.Text).ToArray())
                Assert.Empty(Dialogs)
            End Sub)
    End Function

End Class
