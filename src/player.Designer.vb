<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class player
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(player))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.iku = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.重新解析重新调用BIPCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.重新加载ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.切换清晰度通道ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.切换到原版ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.切换到承包播放器BiliBiliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.切换迷你播放器不能发弹幕ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.切换清晰度ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.B画质ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.换PToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.下载视频音乐QwQToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.去BiliBiliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.在首页窗口访问UPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.我要反馈加QQ群123347089ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PC客户端ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.开发者ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.开启ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.关闭ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.视频信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.re = New System.Windows.Forms.Button()
        Me.aid = New System.Windows.Forms.TextBox()
        Me.cid = New System.Windows.Forms.TextBox()
        Me.p = New System.Windows.Forms.TextBox()
        Me.html1 = New System.Windows.Forms.TextBox()
        Me.html2 = New System.Windows.Forms.TextBox()
        Me.html3 = New System.Windows.Forms.TextBox()
        Me.video = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.upzhu = New System.Windows.Forms.TextBox()
        Me.upmid = New System.Windows.Forms.TextBox()
        Me.jieshao = New System.Windows.Forms.TextBox()
        Me.playshu = New System.Windows.Forms.TextBox()
        Me.coin = New System.Windows.Forms.TextBox()
        Me.shoucang = New System.Windows.Forms.TextBox()
        Me.fabu = New System.Windows.Forms.TextBox()
        Me.tag = New System.Windows.Forms.TextBox()
        Me.from = New System.Windows.Forms.TextBox()
        Me.fenlei = New System.Windows.Forms.TextBox()
        Me.mini1 = New System.Windows.Forms.TextBox()
        Me.mini2 = New System.Windows.Forms.TextBox()
        Me.mini3 = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.hy = New System.Windows.Forms.TextBox()
        Me.allpages = New System.Windows.Forms.TextBox()
        Me.play = New System.Windows.Forms.TextBox()
        Me.hd = New System.Windows.Forms.TextBox()
        Me.fhd = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.load1 = New System.Windows.Forms.TextBox()
        Me.load2 = New System.Windows.Forms.TextBox()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.hallpages = New System.Windows.Forms.TextBox()
        Me.WebBrowser2 = New System.Windows.Forms.WebBrowser()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.BIPCBACKUP = New System.Windows.Forms.Timer(Me.components)
        Me.mletv = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.黑屏错误ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.只有广告ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.黑屏错误 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.apitemp = New System.Windows.Forms.TextBox()
        Me.reload = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.WebBrowser3 = New System.Windows.Forms.WebBrowser()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.com1 = New System.Windows.Forms.TextBox()
        Me.com2 = New System.Windows.Forms.TextBox()
        Me.cidinfo = New System.Windows.Forms.TextBox()
        Me.full_reload = New System.Windows.Forms.Timer(Me.components)
        Me.Timer7 = New System.Windows.Forms.Timer(Me.components)
        Me.sizetext = New System.Windows.Forms.TextBox()
        Me.聚合体验接口推荐可破解大部分版权番ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.点我试试首选推荐ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.iku.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("黑体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(654, 9)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(31, 26)
        Me.Button1.TabIndex = 1
        Me.Button1.TabStop = False
        Me.Button1.Text = "×"
        Me.Button1.UseCompatibleTextRendering = True
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("黑体", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(613, 9)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(41, 26)
        Me.Button2.TabIndex = 2
        Me.Button2.TabStop = False
        Me.Button2.Text = "最大化"
        Me.Button2.UseCompatibleTextRendering = True
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("黑体", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(572, 9)
        Me.Button3.Margin = New System.Windows.Forms.Padding(2)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(41, 26)
        Me.Button3.TabIndex = 3
        Me.Button3.TabStop = False
        Me.Button3.Text = "最小化"
        Me.Button3.UseCompatibleTextRendering = True
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("黑体", 9.0!)
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Location = New System.Drawing.Point(7, 9)
        Me.Button5.Margin = New System.Windows.Forms.Padding(2)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(52, 26)
        Me.Button5.TabIndex = 6
        Me.Button5.TabStop = False
        Me.Button5.Text = "置顶"
        Me.Button5.UseCompatibleTextRendering = True
        Me.Button5.UseVisualStyleBackColor = False
        '
        'TrackBar1
        '
        Me.TrackBar1.AutoSize = False
        Me.TrackBar1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TrackBar1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TrackBar1.LargeChange = 20
        Me.TrackBar1.Location = New System.Drawing.Point(58, HTRIGHT)
        Me.TrackBar1.Maximum = 80
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(69, 26)
        Me.TrackBar1.SmallChange = 20
        Me.TrackBar1.TabIndex = 9
        Me.TrackBar1.TickFrequency = 0
        Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Button6.Enabled = False
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.Button6.FlatAppearance.BorderSize = 0
        Me.Button6.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.Button6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("黑体", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Location = New System.Drawing.Point(59, 9)
        Me.Button6.Margin = New System.Windows.Forms.Padding(2)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(68, 33)
        Me.Button6.TabIndex = HTLEFT
        Me.Button6.TabStop = False
        Me.Button6.UseCompatibleTextRendering = True
        Me.Button6.UseVisualStyleBackColor = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.AllowWebBrowserDrop = False
        Me.WebBrowser1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowser1.Location = New System.Drawing.Point(7, 34)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.ScrollBarsEnabled = False
        Me.WebBrowser1.Size = New System.Drawing.Size(678, 377)
        Me.WebBrowser1.TabIndex = 1
        Me.WebBrowser1.Url = New System.Uri("about:blank", System.UriKind.Absolute)
        '
        'iku
        '
        Me.iku.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.重新解析重新调用BIPCToolStripMenuItem, Me.重新加载ToolStripMenuItem, Me.切换清晰度通道ToolStripMenuItem, Me.换PToolStripMenuItem, Me.下载视频音乐QwQToolStripMenuItem, Me.去BiliBiliToolStripMenuItem, Me.在首页窗口访问UPToolStripMenuItem, Me.我要反馈加QQ群123347089ToolStripMenuItem, Me.PC客户端ToolStripMenuItem, Me.开发者ToolStripMenuItem, Me.视频信息ToolStripMenuItem})
        Me.iku.Name = "ContextMenuStrip2"
        Me.iku.Size = New System.Drawing.Size(329, 246)
        '
        '重新解析重新调用BIPCToolStripMenuItem
        '
        Me.重新解析重新调用BIPCToolStripMenuItem.Name = "重新解析重新调用BIPCToolStripMenuItem"
        Me.重新解析重新调用BIPCToolStripMenuItem.Size = New System.Drawing.Size(328, 22)
        Me.重新解析重新调用BIPCToolStripMenuItem.Text = "重新解析 (无法播放、播放不正常可以尝试使用)"
        '
        '重新加载ToolStripMenuItem
        '
        Me.重新加载ToolStripMenuItem.Name = "重新加载ToolStripMenuItem"
        Me.重新加载ToolStripMenuItem.Size = New System.Drawing.Size(328, 22)
        Me.重新加载ToolStripMenuItem.Text = "重新加载 (仅刷新)"
        '
        '切换清晰度通道ToolStripMenuItem
        '
        Me.切换清晰度通道ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.切换到原版ToolStripMenuItem, Me.切换到承包播放器BiliBiliToolStripMenuItem, Me.切换迷你播放器不能发弹幕ToolStripMenuItem, Me.切换清晰度ToolStripMenuItem, Me.聚合体验接口推荐可破解大部分版权番ToolStripMenuItem})
        Me.切换清晰度通道ToolStripMenuItem.Name = "切换清晰度通道ToolStripMenuItem"
        Me.切换清晰度通道ToolStripMenuItem.Size = New System.Drawing.Size(328, 22)
        Me.切换清晰度通道ToolStripMenuItem.Text = "切换清晰度/播放器 (无法播放时可以尝试)"
        '
        '切换到原版ToolStripMenuItem
        '
        Me.切换到原版ToolStripMenuItem.Name = "切换到原版ToolStripMenuItem"
        Me.切换到原版ToolStripMenuItem.Size = New System.Drawing.Size(424, 22)
        Me.切换到原版ToolStripMenuItem.Text = "切换到默认播放器（可看少数版权番，可看优酷源）"
        '
        '切换到承包播放器BiliBiliToolStripMenuItem
        '
        Me.切换到承包播放器BiliBiliToolStripMenuItem.Name = "切换到承包播放器BiliBiliToolStripMenuItem"
        Me.切换到承包播放器BiliBiliToolStripMenuItem.Size = New System.Drawing.Size(424, 22)
        Me.切换到承包播放器BiliBiliToolStripMenuItem.Text = "切换到承包播放器 ( BiliBili正版番的片尾可看土豪榜 )"
        '
        '切换迷你播放器不能发弹幕ToolStripMenuItem
        '
        Me.切换迷你播放器不能发弹幕ToolStripMenuItem.Name = "切换迷你播放器不能发弹幕ToolStripMenuItem"
        Me.切换迷你播放器不能发弹幕ToolStripMenuItem.Size = New System.Drawing.Size(424, 22)
        Me.切换迷你播放器不能发弹幕ToolStripMenuItem.Text = "切换迷你播放器   （不能发弹幕，可能会无限小电视，可看里番）"
        '
        '切换清晰度ToolStripMenuItem
        '
        Me.切换清晰度ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.B画质ToolStripMenuItem, Me.PToolStripMenuItem, Me.PToolStripMenuItem1})
        Me.切换清晰度ToolStripMenuItem.Name = "切换清晰度ToolStripMenuItem"
        Me.切换清晰度ToolStripMenuItem.Size = New System.Drawing.Size(424, 22)
        Me.切换清晰度ToolStripMenuItem.Text = "切换其他片源      （可看多数版权番）"
        '
        'B画质ToolStripMenuItem
        '
        Me.B画质ToolStripMenuItem.Name = "B画质ToolStripMenuItem"
        Me.B画质ToolStripMenuItem.Size = New System.Drawing.Size(399, 22)
        Me.B画质ToolStripMenuItem.Text = "海外源默认画质(部分视频左下角可调清晰度，优酷无解)"
        '
        'PToolStripMenuItem
        '
        Me.PToolStripMenuItem.Name = "PToolStripMenuItem"
        Me.PToolStripMenuItem.Size = New System.Drawing.Size(399, 22)
        Me.PToolStripMenuItem.Text = "1080P 原画     (非版权番可能会无法播放，支持优酷1080P)"
        '
        'PToolStripMenuItem1
        '
        Me.PToolStripMenuItem1.Name = "PToolStripMenuItem1"
        Me.PToolStripMenuItem1.Size = New System.Drawing.Size(399, 22)
        Me.PToolStripMenuItem1.Text = "720P  超清      (同上,但是播放成功的几率大一点，支持优酷)"
        '
        '换PToolStripMenuItem
        '
        Me.换PToolStripMenuItem.Name = "换PToolStripMenuItem"
        Me.换PToolStripMenuItem.Size = New System.Drawing.Size(328, 22)
        Me.换PToolStripMenuItem.Text = "换P (共 Null P)"
        '
        '下载视频音乐QwQToolStripMenuItem
        '
        Me.下载视频音乐QwQToolStripMenuItem.Name = "下载视频音乐QwQToolStripMenuItem"
        Me.下载视频音乐QwQToolStripMenuItem.Size = New System.Drawing.Size(328, 22)
        Me.下载视频音乐QwQToolStripMenuItem.Text = "下载视频/音乐/弹幕"
        Me.下载视频音乐QwQToolStripMenuItem.ToolTipText = "使用哔哩哔哩唧唧进行下载，可以下载MP4、MP3甚至弹幕文件。但是部分版权番（271、乐视）容易无法下载。"
        '
        '去BiliBiliToolStripMenuItem
        '
        Me.去BiliBiliToolStripMenuItem.Name = "去BiliBiliToolStripMenuItem"
        Me.去BiliBiliToolStripMenuItem.Size = New System.Drawing.Size(328, 22)
        Me.去BiliBiliToolStripMenuItem.Text = "打开网页版 (方便收藏、承包新番)"
        '
        '在首页窗口访问UPToolStripMenuItem
        '
        Me.在首页窗口访问UPToolStripMenuItem.Name = "在首页窗口访问UPToolStripMenuItem"
        Me.在首页窗口访问UPToolStripMenuItem.Size = New System.Drawing.Size(328, 22)
        Me.在首页窗口访问UPToolStripMenuItem.Text = "用首页窗口进入UP主：N/A 的空间"
        '
        '我要反馈加QQ群123347089ToolStripMenuItem
        '
        Me.我要反馈加QQ群123347089ToolStripMenuItem.Name = "我要反馈加QQ群123347089ToolStripMenuItem"
        Me.我要反馈加QQ群123347089ToolStripMenuItem.Size = New System.Drawing.Size(328, 22)
        Me.我要反馈加QQ群123347089ToolStripMenuItem.Text = "我要反馈问题!"
        '
        'PC客户端ToolStripMenuItem
        '
        Me.PC客户端ToolStripMenuItem.Name = "PC客户端ToolStripMenuItem"
        Me.PC客户端ToolStripMenuItem.Size = New System.Drawing.Size(328, 22)
        Me.PC客户端ToolStripMenuItem.Text = "『哔哩哔哩PC客户端』满♂足不了你？"
        '
        '开发者ToolStripMenuItem
        '
        Me.开发者ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.开启ToolStripMenuItem, Me.关闭ToolStripMenuItem})
        Me.开发者ToolStripMenuItem.Name = "开发者ToolStripMenuItem"
        Me.开发者ToolStripMenuItem.Size = New System.Drawing.Size(328, 22)
        Me.开发者ToolStripMenuItem.Text = "调试模式（普通用户不要使用）"
        Me.开发者ToolStripMenuItem.Visible = False
        '
        '开启ToolStripMenuItem
        '
        Me.开启ToolStripMenuItem.Name = "开启ToolStripMenuItem"
        Me.开启ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.开启ToolStripMenuItem.Text = "开启"
        '
        '关闭ToolStripMenuItem
        '
        Me.关闭ToolStripMenuItem.Checked = True
        Me.关闭ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.关闭ToolStripMenuItem.Name = "关闭ToolStripMenuItem"
        Me.关闭ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.关闭ToolStripMenuItem.Text = "关闭"
        '
        '视频信息ToolStripMenuItem
        '
        Me.视频信息ToolStripMenuItem.Name = "视频信息ToolStripMenuItem"
        Me.视频信息ToolStripMenuItem.Size = New System.Drawing.Size(328, 22)
        Me.视频信息ToolStripMenuItem.Text = "视频信息"
        '
        're
        '
        Me.re.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.re.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.re.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.re.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.re.FlatAppearance.BorderSize = 0
        Me.re.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.re.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.re.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.re.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.re.Font = New System.Drawing.Font("黑体", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.re.ForeColor = System.Drawing.Color.White
        Me.re.Location = New System.Drawing.Point(553, 9)
        Me.re.Margin = New System.Windows.Forms.Padding(2)
        Me.re.Name = "re"
        Me.re.Size = New System.Drawing.Size(19, 26)
        Me.re.TabIndex = 23
        Me.re.TabStop = False
        Me.re.Text = "▼"
        Me.re.UseCompatibleTextRendering = True
        Me.re.UseVisualStyleBackColor = False
        '
        'aid
        '
        Me.aid.Location = New System.Drawing.Point(39, 328)
        Me.aid.Name = "aid"
        Me.aid.Size = New System.Drawing.Size(127, 21)
        Me.aid.TabIndex = 25
        Me.aid.Visible = False
        '
        'cid
        '
        Me.cid.Location = New System.Drawing.Point(39, 355)
        Me.cid.Name = "cid"
        Me.cid.Size = New System.Drawing.Size(127, 21)
        Me.cid.TabIndex = 26
        Me.cid.Visible = False
        '
        'p
        '
        Me.p.Location = New System.Drawing.Point(39, 382)
        Me.p.Name = "p"
        Me.p.Size = New System.Drawing.Size(127, 21)
        Me.p.TabIndex = 27
        Me.p.Visible = False
        '
        'html1
        '
        Me.html1.Location = New System.Drawing.Point(321, 2)
        Me.html1.Multiline = True
        Me.html1.Name = "html1"
        Me.html1.Size = New System.Drawing.Size(55, 26)
        Me.html1.TabIndex = 28
        Me.html1.Text = resources.GetString("html1.Text")
        Me.html1.Visible = False
        '
        'html2
        '
        Me.html2.Location = New System.Drawing.Point(382, 3)
        Me.html2.Multiline = True
        Me.html2.Name = "html2"
        Me.html2.Size = New System.Drawing.Size(61, 26)
        Me.html2.TabIndex = 29
        Me.html2.Text = "&amp;as_wide=1"" src="""
        Me.html2.Visible = False
        '
        'html3
        '
        Me.html3.Location = New System.Drawing.Point(415, 2)
        Me.html3.Multiline = True
        Me.html3.Name = "html3"
        Me.html3.Size = New System.Drawing.Size(51, 23)
        Me.html3.TabIndex = 30
        Me.html3.Text = ".swf"" type=""application/x-shockwave-flash""  allowscriptaccess=""always"" allowfulls" & _
    "creen=""true"" quality=""high"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<div id=""bofqi_s" & _
    "cript"" style=""display:none""></div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "</body></ht" & _
    "ml>"
        Me.html3.Visible = False
        '
        'video
        '
        Me.video.Location = New System.Drawing.Point(359, 134)
        Me.video.Name = "video"
        Me.video.Size = New System.Drawing.Size(39, 21)
        Me.video.TabIndex = 31
        Me.video.Visible = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoEllipsis = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label1.Font = New System.Drawing.Font("黑体", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(133, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(346, 24)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "正在播放："
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.UseCompatibleTextRendering = True
        '
        'upzhu
        '
        Me.upzhu.Location = New System.Drawing.Point(404, 40)
        Me.upzhu.Multiline = True
        Me.upzhu.Name = "upzhu"
        Me.upzhu.Size = New System.Drawing.Size(276, 26)
        Me.upzhu.TabIndex = 33
        Me.upzhu.Visible = False
        '
        'upmid
        '
        Me.upmid.Location = New System.Drawing.Point(404, 72)
        Me.upmid.Multiline = True
        Me.upmid.Name = "upmid"
        Me.upmid.Size = New System.Drawing.Size(276, 26)
        Me.upmid.TabIndex = 34
        Me.upmid.Visible = False
        '
        'jieshao
        '
        Me.jieshao.Location = New System.Drawing.Point(404, 104)
        Me.jieshao.Multiline = True
        Me.jieshao.Name = "jieshao"
        Me.jieshao.Size = New System.Drawing.Size(276, 26)
        Me.jieshao.TabIndex = 35
        Me.jieshao.Visible = False
        '
        'playshu
        '
        Me.playshu.Location = New System.Drawing.Point(404, 136)
        Me.playshu.Multiline = True
        Me.playshu.Name = "playshu"
        Me.playshu.Size = New System.Drawing.Size(276, 26)
        Me.playshu.TabIndex = 36
        Me.playshu.Visible = False
        '
        'coin
        '
        Me.coin.Location = New System.Drawing.Point(404, 168)
        Me.coin.Multiline = True
        Me.coin.Name = "coin"
        Me.coin.Size = New System.Drawing.Size(276, 26)
        Me.coin.TabIndex = 37
        Me.coin.Visible = False
        '
        'shoucang
        '
        Me.shoucang.Location = New System.Drawing.Point(404, 200)
        Me.shoucang.Multiline = True
        Me.shoucang.Name = "shoucang"
        Me.shoucang.Size = New System.Drawing.Size(276, 26)
        Me.shoucang.TabIndex = 38
        Me.shoucang.Visible = False
        '
        'fabu
        '
        Me.fabu.Location = New System.Drawing.Point(404, 232)
        Me.fabu.Multiline = True
        Me.fabu.Name = "fabu"
        Me.fabu.Size = New System.Drawing.Size(276, 26)
        Me.fabu.TabIndex = 39
        Me.fabu.Visible = False
        '
        'tag
        '
        Me.tag.Location = New System.Drawing.Point(404, 264)
        Me.tag.Multiline = True
        Me.tag.Name = "tag"
        Me.tag.Size = New System.Drawing.Size(276, 26)
        Me.tag.TabIndex = 40
        Me.tag.Visible = False
        '
        'from
        '
        Me.from.Location = New System.Drawing.Point(404, 296)
        Me.from.Multiline = True
        Me.from.Name = "from"
        Me.from.Size = New System.Drawing.Size(276, 26)
        Me.from.TabIndex = 41
        Me.from.Visible = False
        '
        'fenlei
        '
        Me.fenlei.Location = New System.Drawing.Point(404, 328)
        Me.fenlei.Multiline = True
        Me.fenlei.Name = "fenlei"
        Me.fenlei.Size = New System.Drawing.Size(276, 26)
        Me.fenlei.TabIndex = 42
        Me.fenlei.Visible = False
        '
        'mini1
        '
        Me.mini1.Location = New System.Drawing.Point(124, 74)
        Me.mini1.Multiline = True
        Me.mini1.Name = "mini1"
        Me.mini1.Size = New System.Drawing.Size(252, 241)
        Me.mini1.TabIndex = 43
        Me.mini1.Text = resources.GetString("mini1.Text")
        Me.mini1.Visible = False
        '
        'mini2
        '
        Me.mini2.Location = New System.Drawing.Point(259, WM_NCLBUTTONDOWN)
        Me.mini2.Multiline = True
        Me.mini2.Name = "mini2"
        Me.mini2.Size = New System.Drawing.Size(150, 22)
        Me.mini2.TabIndex = 44
        Me.mini2.Text = ".swf"" flashvars=""aid="
        Me.mini2.Visible = False
        '
        'mini3
        '
        Me.mini3.Location = New System.Drawing.Point(321, 266)
        Me.mini3.Multiline = True
        Me.mini3.Name = "mini3"
        Me.mini3.Size = New System.Drawing.Size(170, 26)
        Me.mini3.TabIndex = 45
        Me.mini3.Text = """ pluginspage=""http://www.adobe.com/shockwave/download/download.cgi?P1_Prod_Versi" & _
    "on=ShockwaveFlash""></embed>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<div id=""bofqi_s" & _
    "cript"" style=""display:none""></div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "</body></ht" & _
    "ml>"
        Me.mini3.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'hy
        '
        Me.hy.Location = New System.Drawing.Point(404, 360)
        Me.hy.Multiline = True
        Me.hy.Name = "hy"
        Me.hy.Size = New System.Drawing.Size(276, 26)
        Me.hy.TabIndex = 46
        Me.hy.Visible = False
        '
        'allpages
        '
        Me.allpages.Location = New System.Drawing.Point(404, 393)
        Me.allpages.Multiline = True
        Me.allpages.Name = "allpages"
        Me.allpages.Size = New System.Drawing.Size(276, 26)
        Me.allpages.TabIndex = 48
        Me.allpages.Visible = False
        '
        'play
        '
        Me.play.Location = New System.Drawing.Point(39, 42)
        Me.play.Multiline = True
        Me.play.Name = "play"
        Me.play.Size = New System.Drawing.Size(276, 26)
        Me.play.TabIndex = 51
        Me.play.Text = "play"
        Me.play.Visible = False
        '
        'hd
        '
        Me.hd.Location = New System.Drawing.Point(39, 91)
        Me.hd.Multiline = True
        Me.hd.Name = "hd"
        Me.hd.Size = New System.Drawing.Size(276, 26)
        Me.hd.TabIndex = 52
        Me.hd.Visible = False
        '
        'fhd
        '
        Me.fhd.Location = New System.Drawing.Point(39, 141)
        Me.fhd.Multiline = True
        Me.fhd.Name = "fhd"
        Me.fhd.Size = New System.Drawing.Size(276, 26)
        Me.fhd.TabIndex = 53
        Me.fhd.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.Location = New System.Drawing.Point(188, 108)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(330, 110)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "     正在获取视频信息 ... ...  （请不要关闭窗口）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label2.UseCompatibleTextRendering = True
        '
        'load1
        '
        Me.load1.Location = New System.Drawing.Point(361, 56)
        Me.load1.Multiline = True
        Me.load1.Name = "load1"
        Me.load1.Size = New System.Drawing.Size(211, 106)
        Me.load1.TabIndex = 56
        Me.load1.Text = "     正在获取视频信息 ... ...  完成" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     正在使用BIPCv2自主高速解析引擎解析视频 ... ..." & _
    " （请不要关闭窗口）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " "
        Me.load1.Visible = False
        '
        'load2
        '
        Me.load2.Location = New System.Drawing.Point(343, 91)
        Me.load2.Multiline = True
        Me.load2.Name = "load2"
        Me.load2.Size = New System.Drawing.Size(211, 106)
        Me.load2.TabIndex = 57
        Me.load2.Text = "     正在获取视频信息 ... ...  完成" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     正在使用BIPCv2自主高速解析引擎解析视频 ... ..." & _
    "  完成" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     正在装载播放器 ... ... （请不要关闭窗口）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " "
        Me.load2.Visible = False
        '
        'Timer3
        '
        Me.Timer3.Interval = 1000
        '
        'Timer4
        '
        Me.Timer4.Interval = 50
        '
        'Timer5
        '
        Me.Timer5.Interval = 200
        '
        'hallpages
        '
        Me.hallpages.Location = New System.Drawing.Point(167, 328)
        Me.hallpages.Multiline = True
        Me.hallpages.Name = "hallpages"
        Me.hallpages.Size = New System.Drawing.Size(231, 26)
        Me.hallpages.TabIndex = 58
        Me.hallpages.Visible = False
        '
        'WebBrowser2
        '
        Me.WebBrowser2.Location = New System.Drawing.Point(356, 111)
        Me.WebBrowser2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser2.Name = "WebBrowser2"
        Me.WebBrowser2.Size = New System.Drawing.Size(298, 44)
        Me.WebBrowser2.TabIndex = 60
        Me.WebBrowser2.Visible = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 350
        '
        'Timer6
        '
        Me.Timer6.Interval = 400
        '
        'mletv
        '
        Me.mletv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mletv.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.mletv.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.mletv.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.mletv.FlatAppearance.BorderSize = 0
        Me.mletv.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.mletv.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.mletv.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.mletv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.mletv.Font = New System.Drawing.Font("黑体", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.mletv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.mletv.Location = New System.Drawing.Point(484, 9)
        Me.mletv.Margin = New System.Windows.Forms.Padding(2)
        Me.mletv.Name = "mletv"
        Me.mletv.Size = New System.Drawing.Size(70, 26)
        Me.mletv.TabIndex = 61
        Me.mletv.TabStop = False
        Me.mletv.Text = "只有广告?"
        Me.mletv.UseCompatibleTextRendering = True
        Me.mletv.UseVisualStyleBackColor = False
        Me.mletv.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.点我试试首选推荐ToolStripMenuItem, Me.黑屏错误ToolStripMenuItem, Me.只有广告ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(275, 92)
        '
        '黑屏错误ToolStripMenuItem
        '
        Me.黑屏错误ToolStripMenuItem.Name = "黑屏错误ToolStripMenuItem"
        Me.黑屏错误ToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.黑屏错误ToolStripMenuItem.Text = "黑屏错误?（解决海外问题）"
        '
        '只有广告ToolStripMenuItem
        '
        Me.只有广告ToolStripMenuItem.Name = "只有广告ToolStripMenuItem"
        Me.只有广告ToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.只有广告ToolStripMenuItem.Text = "只有广告?（尝试直接获取版权视频）"
        '
        '黑屏错误
        '
        Me.黑屏错误.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.黑屏错误.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.黑屏错误.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.黑屏错误.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.黑屏错误.FlatAppearance.BorderSize = 0
        Me.黑屏错误.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.黑屏错误.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.黑屏错误.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.黑屏错误.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.黑屏错误.Font = New System.Drawing.Font("黑体", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.黑屏错误.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.黑屏错误.Location = New System.Drawing.Point(484, 9)
        Me.黑屏错误.Margin = New System.Windows.Forms.Padding(2)
        Me.黑屏错误.Name = "黑屏错误"
        Me.黑屏错误.Size = New System.Drawing.Size(70, 26)
        Me.黑屏错误.TabIndex = 50
        Me.黑屏错误.TabStop = False
        Me.黑屏错误.Text = "播放有问题?"
        Me.黑屏错误.UseCompatibleTextRendering = True
        Me.黑屏错误.UseVisualStyleBackColor = False
        Me.黑屏错误.Visible = False
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("黑体", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.Button4.Location = New System.Drawing.Point(484, 9)
        Me.Button4.Margin = New System.Windows.Forms.Padding(2)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(70, 26)
        Me.Button4.TabIndex = 47
        Me.Button4.TabStop = False
        Me.Button4.Text = "我要承包！"
        Me.Button4.UseCompatibleTextRendering = True
        Me.Button4.UseVisualStyleBackColor = False
        Me.Button4.Visible = False
        '
        'apitemp
        '
        Me.apitemp.Location = New System.Drawing.Point(167, 355)
        Me.apitemp.Multiline = True
        Me.apitemp.Name = "apitemp"
        Me.apitemp.Size = New System.Drawing.Size(231, 53)
        Me.apitemp.TabIndex = 62
        Me.apitemp.Visible = False
        '
        'reload
        '
        Me.reload.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.reload.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.reload.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.reload.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.reload.FlatAppearance.BorderSize = 0
        Me.reload.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.reload.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.reload.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.reload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.reload.Font = New System.Drawing.Font("黑体", 7.5!)
        Me.reload.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.reload.Location = New System.Drawing.Point(484, 9)
        Me.reload.Margin = New System.Windows.Forms.Padding(2)
        Me.reload.Name = "reload"
        Me.reload.Size = New System.Drawing.Size(70, 26)
        Me.reload.TabIndex = 63
        Me.reload.TabStop = False
        Me.reload.Text = "重新解析"
        Me.reload.UseCompatibleTextRendering = True
        Me.reload.UseVisualStyleBackColor = False
        Me.reload.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Black
        Me.GroupBox1.Controls.Add(Me.WebBrowser3)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(7, WM_NCLBUTTONDOWN)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(678, 250)
        Me.GroupBox1.TabIndex = 64
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "视频评论"
        Me.GroupBox1.UseCompatibleTextRendering = True
        Me.GroupBox1.Visible = False
        '
        'WebBrowser3
        '
        Me.WebBrowser3.AllowWebBrowserDrop = False
        Me.WebBrowser3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowser3.Location = New System.Drawing.Point(6, HTBORDER)
        Me.WebBrowser3.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser3.Name = "WebBrowser3"
        Me.WebBrowser3.ScriptErrorsSuppressed = True
        Me.WebBrowser3.Size = New System.Drawing.Size(666, 226)
        Me.WebBrowser3.TabIndex = 2
        Me.WebBrowser3.Url = New System.Uri("about:blank", System.UriKind.Absolute)
        '
        'Button7
        '
        Me.Button7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.Button7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button7.FlatAppearance.BorderSize = 0
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("微软雅黑", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Silver
        Me.Button7.Location = New System.Drawing.Point(282, -4)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(77, 21)
        Me.Button7.TabIndex = 3
        Me.Button7.Text = "展开评论"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Button8.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.Button8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button8.FlatAppearance.BorderSize = 0
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("微软雅黑", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.Silver
        Me.Button8.Location = New System.Drawing.Point(359, -4)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(77, 21)
        Me.Button8.TabIndex = 65
        Me.Button8.Text = "视频信息"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'com1
        '
        Me.com1.Location = New System.Drawing.Point(457, 49)
        Me.com1.Multiline = True
        Me.com1.Name = "com1"
        Me.com1.Size = New System.Drawing.Size(211, 106)
        Me.com1.TabIndex = 66
        Me.com1.Text = resources.GetString("com1.Text")
        Me.com1.Visible = False
        '
        'com2
        '
        Me.com2.Location = New System.Drawing.Point(394, 56)
        Me.com2.Multiline = True
        Me.com2.Name = "com2"
        Me.com2.Size = New System.Drawing.Size(178, 91)
        Me.com2.TabIndex = 67
        Me.com2.Text = resources.GetString("com2.Text")
        Me.com2.Visible = False
        '
        'cidinfo
        '
        Me.cidinfo.Location = New System.Drawing.Point(188, HTTOPRIGHT)
        Me.cidinfo.Name = "cidinfo"
        Me.cidinfo.Size = New System.Drawing.Size(127, 21)
        Me.cidinfo.TabIndex = 69
        Me.cidinfo.Visible = False
        '
        'full_reload
        '
        Me.full_reload.Interval = 500
        '
        'sizetext
        '
        Me.sizetext.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(145, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.sizetext.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.sizetext.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.sizetext.Location = New System.Drawing.Point(404, 19)
        Me.sizetext.Name = "sizetext"
        Me.sizetext.ReadOnly = True
        Me.sizetext.Size = New System.Drawing.Size(71, HTTOPRIGHT)
        Me.sizetext.TabIndex = 70
        Me.sizetext.Text = "普通"
        Me.sizetext.Visible = False
        '
        '聚合体验接口推荐可破解大部分版权番ToolStripMenuItem
        '
        Me.聚合体验接口推荐可破解大部分版权番ToolStripMenuItem.Name = "聚合体验接口推荐可破解大部分版权番ToolStripMenuItem"
        Me.聚合体验接口推荐可破解大部分版权番ToolStripMenuItem.Size = New System.Drawing.Size(424, 22)
        Me.聚合体验接口推荐可破解大部分版权番ToolStripMenuItem.Text = "聚合体验接口       ( 推荐，可破解大部分版权番 )"
        '
        '点我试试首选推荐ToolStripMenuItem
        '
        Me.点我试试首选推荐ToolStripMenuItem.Name = "点我试试首选推荐ToolStripMenuItem"
        Me.点我试试首选推荐ToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.点我试试首选推荐ToolStripMenuItem.Text = "点我试试（首选推荐）"
        '
        'player
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(692, 420)
        Me.Controls.Add(Me.sizetext)
        Me.Controls.Add(Me.cidinfo)
        Me.Controls.Add(Me.cid)
        Me.Controls.Add(Me.p)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.WebBrowser2)
        Me.Controls.Add(Me.com2)
        Me.Controls.Add(Me.com1)
        Me.Controls.Add(Me.apitemp)
        Me.Controls.Add(Me.aid)
        Me.Controls.Add(Me.hallpages)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.load2)
        Me.Controls.Add(Me.load1)
        Me.Controls.Add(Me.fhd)
        Me.Controls.Add(Me.hd)
        Me.Controls.Add(Me.play)
        Me.Controls.Add(Me.allpages)
        Me.Controls.Add(Me.hy)
        Me.Controls.Add(Me.mini3)
        Me.Controls.Add(Me.mini2)
        Me.Controls.Add(Me.mini1)
        Me.Controls.Add(Me.fenlei)
        Me.Controls.Add(Me.from)
        Me.Controls.Add(Me.tag)
        Me.Controls.Add(Me.fabu)
        Me.Controls.Add(Me.shoucang)
        Me.Controls.Add(Me.coin)
        Me.Controls.Add(Me.playshu)
        Me.Controls.Add(Me.jieshao)
        Me.Controls.Add(Me.upmid)
        Me.Controls.Add(Me.upzhu)
        Me.Controls.Add(Me.html1)
        Me.Controls.Add(Me.html2)
        Me.Controls.Add(Me.html3)
        Me.Controls.Add(Me.video)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.TrackBar1)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.re)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.reload)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.mletv)
        Me.Controls.Add(Me.黑屏错误)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MinimumSize = New System.Drawing.Size(378, 244)
        Me.Name = "player"
        Me.Text = "播放器正在装载_(:з」∠)_"
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.iku.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents iku As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 重新解析重新调用BIPCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 重新加载ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 切换清晰度通道ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 切换到原版ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 切换到承包播放器BiliBiliToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 切换迷你播放器不能发弹幕ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 切换清晰度ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents B画质ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 换PToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 下载视频音乐QwQToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 去BiliBiliToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 在首页窗口访问UPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 我要反馈加QQ群123347089ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PC客户端ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 开发者ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 开启ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 关闭ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 视频信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents re As System.Windows.Forms.Button
    Friend WithEvents aid As System.Windows.Forms.TextBox
    Friend WithEvents cid As System.Windows.Forms.TextBox
    Friend WithEvents p As System.Windows.Forms.TextBox
    Friend WithEvents html1 As System.Windows.Forms.TextBox
    Friend WithEvents html2 As System.Windows.Forms.TextBox
    Friend WithEvents html3 As System.Windows.Forms.TextBox
    Friend WithEvents video As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents upzhu As System.Windows.Forms.TextBox
    Friend WithEvents upmid As System.Windows.Forms.TextBox
    Friend WithEvents jieshao As System.Windows.Forms.TextBox
    Friend WithEvents playshu As System.Windows.Forms.TextBox
    Friend WithEvents coin As System.Windows.Forms.TextBox
    Friend WithEvents shoucang As System.Windows.Forms.TextBox
    Friend WithEvents fabu As System.Windows.Forms.TextBox
    Friend WithEvents tag As System.Windows.Forms.TextBox
    Friend WithEvents from As System.Windows.Forms.TextBox
    Friend WithEvents fenlei As System.Windows.Forms.TextBox
    Friend WithEvents mini1 As System.Windows.Forms.TextBox
    Friend WithEvents mini2 As System.Windows.Forms.TextBox
    Friend WithEvents mini3 As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents hy As System.Windows.Forms.TextBox
    Friend WithEvents allpages As System.Windows.Forms.TextBox
    Friend WithEvents play As System.Windows.Forms.TextBox
    Friend WithEvents hd As System.Windows.Forms.TextBox
    Friend WithEvents fhd As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents load1 As System.Windows.Forms.TextBox
    Friend WithEvents load2 As System.Windows.Forms.TextBox
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents hallpages As System.Windows.Forms.TextBox
    Friend WithEvents WebBrowser2 As System.Windows.Forms.WebBrowser
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents BIPCBACKUP As System.Windows.Forms.Timer
    Friend WithEvents mletv As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 黑屏错误ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 只有广告ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 黑屏错误 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents apitemp As System.Windows.Forms.TextBox
    Friend WithEvents reload As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents WebBrowser3 As System.Windows.Forms.WebBrowser
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents com1 As System.Windows.Forms.TextBox
    Friend WithEvents com2 As System.Windows.Forms.TextBox
    Friend WithEvents cidinfo As System.Windows.Forms.TextBox
    Friend WithEvents full_reload As System.Windows.Forms.Timer
    Friend WithEvents Timer7 As System.Windows.Forms.Timer
    Friend WithEvents sizetext As System.Windows.Forms.TextBox
    Friend WithEvents 聚合体验接口推荐可破解大部分版权番ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 点我试试首选推荐ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
