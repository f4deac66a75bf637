Imports BiliPlayer

Public Class HomeTests

    <Fact>
    Public Sub StartShowsTheHomeWindowWithTheHomePageAndTheAccountState()
        Run(Sub()
                WaitFor(Function() Home.Visible AndAlso Home.linkbox.Text = "http://www.bilibili.com/", "the home page")
                Assert.Contains("春天的猫", Home.WebBrowser1.DocumentText)
                WaitFor(Function() Home.level.Text = "4", "the account state")
                Assert.Equal("你好呀~ 4 小电视", Home.你好呀ToolStripMenuItem.Text)
                Assert.Equal("会员中心 UID:10086", Home.会员中心ToolStripMenuItem.Text)
                Assert.Empty(Dialogs)
            End Sub)
    End Sub

End Class
