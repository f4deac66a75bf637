<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MetroForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.back = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.avbox = New System.Windows.Forms.TextBox()
        Me.pbox = New System.Windows.Forms.TextBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.linkbox = New System.Windows.Forms.TextBox()
        Me.cidbox = New System.Windows.Forms.TextBox()
        Me.watchcidbox = New System.Windows.Forms.TextBox()
        Me.avbox1 = New System.Windows.Forms.TextBox()
        Me.roomid = New System.Windows.Forms.TextBox()
        Me.apiurl = New System.Windows.Forms.TextBox()
        Me.apitemp = New System.Windows.Forms.TextBox()
        Me.nowver = New System.Windows.Forms.TextBox()
        Me.ver = New System.Windows.Forms.TextBox()
        Me.nw = New System.Windows.Forms.TextBox()
        Me.oldver = New System.Windows.Forms.TextBox()
        Me.country = New System.Windows.Forms.TextBox()
        Me.login = New System.Windows.Forms.TextBox()
        Me.uname = New System.Windows.Forms.TextBox()
        Me.uid = New System.Windows.Forms.TextBox()
        Me.level = New System.Windows.Forms.TextBox()
        Me.usertemp = New System.Windows.Forms.TextBox()
        Me.push = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.TextBox()
        Me.sizetext = New System.Windows.Forms.TextBox()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.WebBrowser2 = New DocumentWebBrowser()
        Me.WebBrowser3 = New DocumentWebBrowser()
        Me.urlTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenuStrip4 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.直接输入视频地址网址播放ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.搜索ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.回首页ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.新BToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.使用条款ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.版权番直链下载通道ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.下载视频音乐QwQToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.下载视频音乐QwQToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.会员中心ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.你还没登陆呢ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.登陆ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.注册ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.找回密码ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.你好呀ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.会员中心ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.账户中心ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.播放历史ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.收藏夹ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.关注ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.信息动态ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.我的私信ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.视频投稿ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.注销ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.默认ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.去看看有没有更新ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.关于ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.无法搜索看专题和个人中心ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.我要帮助开发者ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.我要反馈ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.调试ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.调试模式有什么用ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.弹出推送ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.开启ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.关闭ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.ContextMenuStrip3.SuspendLayout()
        Me.ContextMenuStrip4.SuspendLayout()
        Me.SuspendLayout()
        '
        'back
        '
        Me.back.FlatAppearance.BorderSize = 0
        Me.back.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.back.ForeColor = System.Drawing.Color.White
        Me.back.Location = New System.Drawing.Point(6, 6)
        Me.back.Name = "back"
        Me.back.Size = New System.Drawing.Size(44, 26)
        Me.back.TabStop = False
        Me.back.Text = "后退"
        Me.back.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button5.Location = New System.Drawing.Point(54, 6)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(64, 26)
        Me.Button5.TabStop = False
        Me.Button5.Text = "赞助作者"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'avbox
        '
        Me.avbox.Location = New System.Drawing.Point(124, 9)
        Me.avbox.Name = "avbox"
        Me.avbox.Size = New System.Drawing.Size(80, 21)
        '
        'pbox
        '
        Me.pbox.Location = New System.Drawing.Point(208, 9)
        Me.pbox.Name = "pbox"
        Me.pbox.Size = New System.Drawing.Size(30, 21)
        '
        'Button7
        '
        Me.Button7.FlatAppearance.BorderSize = 0
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.ForeColor = System.Drawing.Color.White
        Me.Button7.Location = New System.Drawing.Point(244, 6)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(64, 26)
        Me.Button7.TabStop = False
        Me.Button7.Text = "播放工具"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.FlatAppearance.BorderSize = 0
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.ForeColor = System.Drawing.Color.White
        Me.Button8.Location = New System.Drawing.Point(312, 6)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(48, 26)
        Me.Button8.TabStop = False
        Me.Button8.Text = "账号"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.FlatAppearance.BorderSize = 0
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.ForeColor = System.Drawing.Color.White
        Me.Button9.Location = New System.Drawing.Point(364, 6)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(48, 26)
        Me.Button9.TabStop = False
        Me.Button9.Text = "缩放"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.FlatAppearance.BorderSize = 0
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.ForeColor = System.Drawing.Color.White
        Me.Button10.Location = New System.Drawing.Point(416, 6)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(48, 26)
        Me.Button10.TabStop = False
        Me.Button10.Text = "更多"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(760, 6)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(44, 26)
        Me.Button4.TabStop = False
        Me.Button4.Text = "更新"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(808, 6)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(48, 26)
        Me.Button3.TabStop = False
        Me.Button3.Text = "最小化"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(858, 6)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(48, 26)
        Me.Button2.TabStop = False
        Me.Button2.Text = "最大化"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(908, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(46, 26)
        Me.Button1.TabStop = False
        Me.Button1.Text = "×"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'linkbox
        '
        Me.linkbox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.linkbox.Location = New System.Drawing.Point(6, 470)
        Me.linkbox.Name = "linkbox"
        Me.linkbox.Size = New System.Drawing.Size(144, 21)
        Me.linkbox.Visible = False
        '
        'cidbox
        '
        Me.cidbox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cidbox.Location = New System.Drawing.Point(156, 470)
        Me.cidbox.Name = "cidbox"
        Me.cidbox.Size = New System.Drawing.Size(144, 21)
        Me.cidbox.Visible = False
        '
        'watchcidbox
        '
        Me.watchcidbox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.watchcidbox.Location = New System.Drawing.Point(306, 470)
        Me.watchcidbox.Name = "watchcidbox"
        Me.watchcidbox.Size = New System.Drawing.Size(144, 21)
        Me.watchcidbox.Visible = False
        '
        'avbox1
        '
        Me.avbox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.avbox1.Location = New System.Drawing.Point(456, 470)
        Me.avbox1.Name = "avbox1"
        Me.avbox1.Size = New System.Drawing.Size(144, 21)
        Me.avbox1.Visible = False
        '
        'roomid
        '
        Me.roomid.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.roomid.Location = New System.Drawing.Point(606, 470)
        Me.roomid.Name = "roomid"
        Me.roomid.Size = New System.Drawing.Size(144, 21)
        Me.roomid.Visible = False
        '
        'apiurl
        '
        Me.apiurl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.apiurl.Location = New System.Drawing.Point(756, 470)
        Me.apiurl.Name = "apiurl"
        Me.apiurl.Size = New System.Drawing.Size(144, 21)
        Me.apiurl.Visible = False
        '
        'apitemp
        '
        Me.apitemp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.apitemp.Location = New System.Drawing.Point(6, 496)
        Me.apitemp.Name = "apitemp"
        Me.apitemp.Size = New System.Drawing.Size(144, 21)
        Me.apitemp.Visible = False
        '
        'nowver
        '
        Me.nowver.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nowver.Location = New System.Drawing.Point(156, 496)
        Me.nowver.Name = "nowver"
        Me.nowver.Size = New System.Drawing.Size(144, 21)
        Me.nowver.Text = "1.0.0"
        Me.nowver.Visible = False
        '
        'ver
        '
        Me.ver.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ver.Location = New System.Drawing.Point(306, 496)
        Me.ver.Name = "ver"
        Me.ver.Size = New System.Drawing.Size(144, 21)
        Me.ver.Visible = False
        '
        'nw
        '
        Me.nw.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nw.Location = New System.Drawing.Point(456, 496)
        Me.nw.Name = "nw"
        Me.nw.Size = New System.Drawing.Size(144, 21)
        Me.nw.Visible = False
        '
        'oldver
        '
        Me.oldver.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.oldver.Location = New System.Drawing.Point(606, 496)
        Me.oldver.Name = "oldver"
        Me.oldver.Size = New System.Drawing.Size(144, 21)
        Me.oldver.Visible = False
        '
        'country
        '
        Me.country.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.country.Location = New System.Drawing.Point(756, 496)
        Me.country.Name = "country"
        Me.country.Size = New System.Drawing.Size(144, 21)
        Me.country.Visible = False
        '
        'login
        '
        Me.login.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.login.Location = New System.Drawing.Point(6, 522)
        Me.login.Name = "login"
        Me.login.Size = New System.Drawing.Size(144, 21)
        Me.login.Visible = False
        '
        'uname
        '
        Me.uname.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.uname.Location = New System.Drawing.Point(156, 522)
        Me.uname.Name = "uname"
        Me.uname.Size = New System.Drawing.Size(144, 21)
        Me.uname.Visible = False
        '
        'uid
        '
        Me.uid.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.uid.Location = New System.Drawing.Point(306, 522)
        Me.uid.Name = "uid"
        Me.uid.Size = New System.Drawing.Size(144, 21)
        Me.uid.Visible = False
        '
        'level
        '
        Me.level.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.level.Location = New System.Drawing.Point(456, 522)
        Me.level.Name = "level"
        Me.level.Size = New System.Drawing.Size(144, 21)
        Me.level.Visible = False
        '
        'usertemp
        '
        Me.usertemp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.usertemp.Location = New System.Drawing.Point(606, 522)
        Me.usertemp.Name = "usertemp"
        Me.usertemp.Size = New System.Drawing.Size(144, 21)
        Me.usertemp.Visible = False
        '
        'push
        '
        Me.push.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.push.Location = New System.Drawing.Point(756, 522)
        Me.push.Name = "push"
        Me.push.Size = New System.Drawing.Size(144, 21)
        Me.push.Visible = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(6, 548)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 21)
        Me.Label1.Visible = False
        '
        'sizetext
        '
        Me.sizetext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.sizetext.Location = New System.Drawing.Point(156, 548)
        Me.sizetext.Name = "sizetext"
        Me.sizetext.Size = New System.Drawing.Size(144, 21)
        Me.sizetext.Text = "普通"
        Me.sizetext.Visible = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 38)
        Me.WebBrowser1.Size = New System.Drawing.Size(960, 562)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.Url = New System.Uri("http://www.bilibili.com/", System.UriKind.Absolute)
        '
        'WebBrowser2
        '
        Me.WebBrowser2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowser2.Location = New System.Drawing.Point(650, 470)
        Me.WebBrowser2.Size = New System.Drawing.Size(300, 120)
        Me.WebBrowser2.Visible = False
        Me.WebBrowser2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser2.Name = "WebBrowser2"
        Me.WebBrowser2.ScriptErrorsSuppressed = True
        '
        'WebBrowser3
        '
        Me.WebBrowser3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowser3.Location = New System.Drawing.Point(340, 470)
        Me.WebBrowser3.Size = New System.Drawing.Size(300, 120)
        Me.WebBrowser3.Visible = False
        Me.WebBrowser3.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser3.Name = "WebBrowser3"
        Me.WebBrowser3.ScriptErrorsSuppressed = True
        '
        'urlTimer
        '
        Me.urlTimer.Interval = 500
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.直接输入视频地址网址播放ToolStripMenuItem, Me.搜索ToolStripMenuItem, Me.回首页ToolStripMenuItem, Me.新BToolStripMenuItem, Me.CIDToolStripMenuItem, Me.AIDToolStripMenuItem, Me.使用条款ToolStripMenuItem, Me.版权番直链下载通道ToolStripMenuItem, Me.下载视频音乐QwQToolStripMenuItem, Me.下载视频音乐QwQToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.会员中心ToolStripMenuItem, Me.你还没登陆呢ToolStripMenuItem, Me.登陆ToolStripMenuItem, Me.注册ToolStripMenuItem, Me.找回密码ToolStripMenuItem, Me.ToolStripMenuItem8, Me.你好呀ToolStripMenuItem, Me.ToolStripMenuItem7, Me.会员中心ToolStripMenuItem1, Me.账户中心ToolStripMenuItem, Me.播放历史ToolStripMenuItem, Me.收藏夹ToolStripMenuItem, Me.关注ToolStripMenuItem, Me.信息动态ToolStripMenuItem, Me.我的私信ToolStripMenuItem, Me.视频投稿ToolStripMenuItem, Me.ToolStripMenuItem9, Me.注销ToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.默认ToolStripMenuItem, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        '
        'ContextMenuStrip4
        '
        Me.ContextMenuStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.去看看有没有更新ToolStripMenuItem, Me.关于ToolStripMenuItem, Me.无法搜索看专题和个人中心ToolStripMenuItem, Me.我要帮助开发者ToolStripMenuItem, Me.我要反馈ToolStripMenuItem, Me.调试ToolStripMenuItem, Me.调试模式有什么用ToolStripMenuItem, Me.弹出推送ToolStripMenuItem})
        Me.ContextMenuStrip4.Name = "ContextMenuStrip4"
        '
        '直接输入视频地址网址播放ToolStripMenuItem
        '
        Me.直接输入视频地址网址播放ToolStripMenuItem.Name = "直接输入视频地址网址播放ToolStripMenuItem"
        Me.直接输入视频地址网址播放ToolStripMenuItem.Text = "直接输入视频地址/网址播放"
        '
        '搜索ToolStripMenuItem
        '
        Me.搜索ToolStripMenuItem.Name = "搜索ToolStripMenuItem"
        Me.搜索ToolStripMenuItem.Text = "搜索"
        '
        '回首页ToolStripMenuItem
        '
        Me.回首页ToolStripMenuItem.Name = "回首页ToolStripMenuItem"
        Me.回首页ToolStripMenuItem.Text = "回首页"
        '
        '新BToolStripMenuItem
        '
        Me.新BToolStripMenuItem.Name = "新BToolStripMenuItem"
        Me.新BToolStripMenuItem.Text = "新B (HTML5 解析播放)"
        '
        'CIDToolStripMenuItem
        '
        Me.CIDToolStripMenuItem.Name = "CIDToolStripMenuItem"
        Me.CIDToolStripMenuItem.Text = "CID 播放"
        '
        'AIDToolStripMenuItem
        '
        Me.AIDToolStripMenuItem.Name = "AIDToolStripMenuItem"
        Me.AIDToolStripMenuItem.Text = "AID 破解播放 (V2)"
        '
        '使用条款ToolStripMenuItem
        '
        Me.使用条款ToolStripMenuItem.Name = "使用条款ToolStripMenuItem"
        Me.使用条款ToolStripMenuItem.Text = "使用条款"
        '
        '版权番直链下载通道ToolStripMenuItem
        '
        Me.版权番直链下载通道ToolStripMenuItem.Name = "版权番直链下载通道ToolStripMenuItem"
        Me.版权番直链下载通道ToolStripMenuItem.Text = "版权番直链下载通道"
        '
        '下载视频音乐QwQToolStripMenuItem
        '
        Me.下载视频音乐QwQToolStripMenuItem.Name = "下载视频音乐QwQToolStripMenuItem"
        Me.下载视频音乐QwQToolStripMenuItem.Text = "下载视频/音乐QwQ"
        '
        '下载视频音乐QwQToolStripMenuItem1
        '
        Me.下载视频音乐QwQToolStripMenuItem1.Name = "下载视频音乐QwQToolStripMenuItem1"
        Me.下载视频音乐QwQToolStripMenuItem1.Text = "下载视频/音乐QwQ (唧唧)"
        '
        '会员中心ToolStripMenuItem
        '
        Me.会员中心ToolStripMenuItem.Name = "会员中心ToolStripMenuItem"
        Me.会员中心ToolStripMenuItem.Text = "会员中心 (未登录)"
        Me.会员中心ToolStripMenuItem.Enabled = False
        '
        '你还没登陆呢ToolStripMenuItem
        '
        Me.你还没登陆呢ToolStripMenuItem.Name = "你还没登陆呢ToolStripMenuItem"
        Me.你还没登陆呢ToolStripMenuItem.Text = "你还没登陆呢"
        Me.你还没登陆呢ToolStripMenuItem.Enabled = False
        '
        '登陆ToolStripMenuItem
        '
        Me.登陆ToolStripMenuItem.Name = "登陆ToolStripMenuItem"
        Me.登陆ToolStripMenuItem.Text = "登陆"
        '
        '注册ToolStripMenuItem
        '
        Me.注册ToolStripMenuItem.Name = "注册ToolStripMenuItem"
        Me.注册ToolStripMenuItem.Text = "注册"
        '
        '找回密码ToolStripMenuItem
        '
        Me.找回密码ToolStripMenuItem.Name = "找回密码ToolStripMenuItem"
        Me.找回密码ToolStripMenuItem.Text = "找回密码"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Text = "————————"
        Me.ToolStripMenuItem8.Enabled = False
        '
        '你好呀ToolStripMenuItem
        '
        Me.你好呀ToolStripMenuItem.Name = "你好呀ToolStripMenuItem"
        Me.你好呀ToolStripMenuItem.Text = "你好呀~"
        Me.你好呀ToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Text = "————————"
        Me.ToolStripMenuItem7.Enabled = False
        Me.ToolStripMenuItem7.Visible = False
        '
        '会员中心ToolStripMenuItem1
        '
        Me.会员中心ToolStripMenuItem1.Name = "会员中心ToolStripMenuItem1"
        Me.会员中心ToolStripMenuItem1.Text = "会员中心"
        Me.会员中心ToolStripMenuItem1.Visible = False
        '
        '账户中心ToolStripMenuItem
        '
        Me.账户中心ToolStripMenuItem.Name = "账户中心ToolStripMenuItem"
        Me.账户中心ToolStripMenuItem.Text = "账户中心"
        Me.账户中心ToolStripMenuItem.Visible = False
        '
        '播放历史ToolStripMenuItem
        '
        Me.播放历史ToolStripMenuItem.Name = "播放历史ToolStripMenuItem"
        Me.播放历史ToolStripMenuItem.Text = "播放历史"
        Me.播放历史ToolStripMenuItem.Visible = False
        '
        '收藏夹ToolStripMenuItem
        '
        Me.收藏夹ToolStripMenuItem.Name = "收藏夹ToolStripMenuItem"
        Me.收藏夹ToolStripMenuItem.Text = "收藏夹"
        Me.收藏夹ToolStripMenuItem.Visible = False
        '
        '关注ToolStripMenuItem
        '
        Me.关注ToolStripMenuItem.Name = "关注ToolStripMenuItem"
        Me.关注ToolStripMenuItem.Text = "关注"
        Me.关注ToolStripMenuItem.Visible = False
        '
        '信息动态ToolStripMenuItem
        '
        Me.信息动态ToolStripMenuItem.Name = "信息动态ToolStripMenuItem"
        Me.信息动态ToolStripMenuItem.Text = "信息动态"
        Me.信息动态ToolStripMenuItem.Visible = False
        '
        '我的私信ToolStripMenuItem
        '
        Me.我的私信ToolStripMenuItem.Name = "我的私信ToolStripMenuItem"
        Me.我的私信ToolStripMenuItem.Text = "我的私信"
        Me.我的私信ToolStripMenuItem.Visible = False
        '
        '视频投稿ToolStripMenuItem
        '
        Me.视频投稿ToolStripMenuItem.Name = "视频投稿ToolStripMenuItem"
        Me.视频投稿ToolStripMenuItem.Text = "视频投稿"
        Me.视频投稿ToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Text = "————————"
        Me.ToolStripMenuItem9.Enabled = False
        Me.ToolStripMenuItem9.Visible = False
        '
        '注销ToolStripMenuItem
        '
        Me.注销ToolStripMenuItem.Name = "注销ToolStripMenuItem"
        Me.注销ToolStripMenuItem.Text = "注销"
        Me.注销ToolStripMenuItem.Visible = False
        '
        '默认ToolStripMenuItem
        '
        Me.默认ToolStripMenuItem.Name = "默认ToolStripMenuItem"
        Me.默认ToolStripMenuItem.Text = "默认"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "50%"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "75%"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "125%"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Text = "150%"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Text = "200%"
        '
        '去看看有没有更新ToolStripMenuItem
        '
        Me.去看看有没有更新ToolStripMenuItem.Name = "去看看有没有更新ToolStripMenuItem"
        Me.去看看有没有更新ToolStripMenuItem.Text = "去看看有没有更新"
        '
        '关于ToolStripMenuItem
        '
        Me.关于ToolStripMenuItem.Name = "关于ToolStripMenuItem"
        Me.关于ToolStripMenuItem.Text = "关于"
        '
        '无法搜索看专题和个人中心ToolStripMenuItem
        '
        Me.无法搜索看专题和个人中心ToolStripMenuItem.Name = "无法搜索看专题和个人中心ToolStripMenuItem"
        Me.无法搜索看专题和个人中心ToolStripMenuItem.Text = "无法搜索、看专题和个人中心?"
        '
        '我要帮助开发者ToolStripMenuItem
        '
        Me.我要帮助开发者ToolStripMenuItem.Name = "我要帮助开发者ToolStripMenuItem"
        Me.我要帮助开发者ToolStripMenuItem.Text = "我要帮助开发者"
        '
        '我要反馈ToolStripMenuItem
        '
        Me.我要反馈ToolStripMenuItem.Name = "我要反馈ToolStripMenuItem"
        Me.我要反馈ToolStripMenuItem.Text = "我要反馈"
        '
        '调试ToolStripMenuItem
        '
        Me.调试ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.开启ToolStripMenuItem, Me.关闭ToolStripMenuItem})
        Me.调试ToolStripMenuItem.Name = "调试ToolStripMenuItem"
        Me.调试ToolStripMenuItem.Text = "调试模式"
        '
        '调试模式有什么用ToolStripMenuItem
        '
        Me.调试模式有什么用ToolStripMenuItem.Name = "调试模式有什么用ToolStripMenuItem"
        Me.调试模式有什么用ToolStripMenuItem.Text = "调试模式有什么用?"
        '
        '弹出推送ToolStripMenuItem
        '
        Me.弹出推送ToolStripMenuItem.Name = "弹出推送ToolStripMenuItem"
        Me.弹出推送ToolStripMenuItem.Text = "弹出推送"
        Me.弹出推送ToolStripMenuItem.Visible = False
        '
        '开启ToolStripMenuItem
        '
        Me.开启ToolStripMenuItem.Name = "开启ToolStripMenuItem"
        Me.开启ToolStripMenuItem.Text = "开启"
        '
        '关闭ToolStripMenuItem
        '
        Me.关闭ToolStripMenuItem.Checked = True
        Me.关闭ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.关闭ToolStripMenuItem.Name = "关闭ToolStripMenuItem"
        Me.关闭ToolStripMenuItem.Text = "关闭"
        '
        'MetroForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(960, 600)
        Me.Controls.Add(Me.linkbox)
        Me.Controls.Add(Me.cidbox)
        Me.Controls.Add(Me.watchcidbox)
        Me.Controls.Add(Me.avbox1)
        Me.Controls.Add(Me.roomid)
        Me.Controls.Add(Me.apiurl)
        Me.Controls.Add(Me.apitemp)
        Me.Controls.Add(Me.nowver)
        Me.Controls.Add(Me.ver)
        Me.Controls.Add(Me.nw)
        Me.Controls.Add(Me.oldver)
        Me.Controls.Add(Me.country)
        Me.Controls.Add(Me.login)
        Me.Controls.Add(Me.uname)
        Me.Controls.Add(Me.uid)
        Me.Controls.Add(Me.level)
        Me.Controls.Add(Me.usertemp)
        Me.Controls.Add(Me.push)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.sizetext)
        Me.Controls.Add(Me.WebBrowser2)
        Me.Controls.Add(Me.WebBrowser3)
        Me.Controls.Add(Me.back)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.avbox)
        Me.Controls.Add(Me.pbox)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.WebBrowser1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MinimumSize = New System.Drawing.Size(378, 244)
        Me.Name = "MetroForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BiliPlayer"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.ContextMenuStrip4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextMenuStrip3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextMenuStrip4 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 直接输入视频地址网址播放ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 搜索ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 回首页ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 新BToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CIDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AIDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 使用条款ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 版权番直链下载通道ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 下载视频音乐QwQToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 下载视频音乐QwQToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 默认ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 去看看有没有更新ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 关于ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 无法搜索看专题和个人中心ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 我要帮助开发者ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 我要反馈ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 调试ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 调试模式有什么用ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
