Imports System.Threading.Tasks
Imports BiliPlayer

Public Class HomeTests

    <Fact>
    Public Function StartShowsTheHomeWindowWithTheHomePageAndTheAccountState() As Task
        Return Run(Sub()
                WaitFor(Function() Home.Visible AndAlso Home.linkbox.Text = "http://www.bilibili.com/", "the home page")
                Assert.Contains("春天的猫", Home.WebBrowser1.DocumentText)
                WaitFor(Function() Home.level.Text = "4", "the account state")
                Assert.True(Home.你好呀ToolStripMenuItem.Available)
                Assert.False(Home.登陆ToolStripMenuItem.Available)
                Assert.Equal("会员中心 UID:10086", Home.会员中心ToolStripMenuItem.Text)
                Assert.Empty(Dialogs)
            End Sub)
    End Function

End Class
