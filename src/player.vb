' Runs a borderless video player window. An id in cid, or the cid found in the info document
' loaded in WebBrowser2, becomes a local HTML page built from text held in form controls, and
' WebBrowser1 opens that page. Timer2 saves the info document as api.xml and hands its cid to
' cidinfo, whose change writes the page. Timer1 then scans api.xml field by field into text
' controls, retrying after errors and asking the user once failures pile up, and finally maps the
' source code to a display name and may swap in another player page. Timer4, Timer5 and Timer3 are
' one-shot ticks that update the loading label, step MetroForm's browser back once and clear cid,
' while Button5's caption is the shared record of the pin state they restore.
Imports System.Text
Imports System.Net
Imports System.IO
Imports System.ComponentModel
Imports System.Xml

Partial Public Class player
  Inherits System.Windows.Forms.Form

  ' Win32 hit-test and message numbers; the designer uses them as plain numbers.
  Const HTLEFT As Integer = 10
  Const HTRIGHT As Integer = 11
  Const HTTOPRIGHT As Integer = 14
  Const HTBORDER As Integer = 18
  Const WM_NCLBUTTONDOWN As Integer = &HA1

  ' retries counts Timer6's silent retries, goback marks that MetroForm has been stepped back,
  ' and pagenum marks that the page menu has been built.
  Dim retries
  ''' <summary>
  ''' goback and pagenum are untyped, so they are Object and start as Nothing; late-bound comparison
  ''' treats Nothing as 0, so goback = 0 and pagenum = 0 hold on a new form, and Nothing + 1 gives
  ''' 1.
  ''' </summary>
  Dim goback
  Dim pagenum
  Dim resizeDir As MetroForm.ResizeDirection

  ''' <summary>
  ''' Drags the borderless window with the mouse until the left button is released.
  ''' </summary>
  Private Sub MoveForm()
    ' grip is the cursor's offset inside the window, kept fixed during the drag: with the cursor
    ' at (500, 300) and the window at (400, 250), grip is (100, 50), and a cursor at (600, 320)
    ' moves the window to (500, 270).
    Dim grip As New Point(Cursor.Position.X - Left, Cursor.Position.Y - Top)
    Do While Control.MouseButtons = MouseButtons.Left
      Location = New Point(Cursor.Position.X - grip.X, Cursor.Position.Y - grip.Y)
      ' DoEvents lets the window repaint and the mouse button state update while this loop holds
      ' the UI thread; the 10 ms sleep keeps the loop from spinning flat out.
      Application.DoEvents()
      System.Threading.Thread.Sleep(10)
    Loop
  End Sub

  ''' <summary>
  ''' Timer6 loads the new player once it is shown; MetroForm fills cid, hallpages, aid and p just
  ''' after Show. A player that is created but never shown loads nothing.
  ''' </summary>
  Private Sub player_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    Timer6.Enabled = True
  End Sub

  Private Sub cid_TextChanged(sender As System.Object, e As System.EventArgs) Handles cid.TextChanged
    ' An empty cid is ignored, so when Timer3 and Timer5 clear cid, cidinfo and the page built
    ' from it stay as they are.
    If cid.Text <> "" Then
      cidinfo.Text = cid.Text
    End If
  End Sub

  ''' <summary>
  ''' Writes the default player page for cidinfo to temp.html and opens it.
  ''' </summary>
  Private Sub cidinfo_TextChanged(sender As System.Object, e As System.EventArgs) Handles cidinfo.TextChanged, 切换到原版ToolStripMenuItem.Click
    ' The same handler serves the 切换到原版 menu item, which rewrites the default page from the
    ' current cidinfo; an empty cidinfo writes nothing.
    If cidinfo.Text = "" Then Exit Sub
    ' The page is five pieces joined in order: html1, the cid, html2, play and html3. temp.html is
    ' overwritten in the system ANSI code page, and the mini-player and 承包 switches write to the
    ' same file.
    My.Computer.FileSystem.WriteAllText(Application.StartupPath & "/temp.html", html1.Text & cidinfo.Text & html2.Text & play.Text & html3.Text, False, System.Text.Encoding.Default)
    WebBrowser1.Navigate(Application.StartupPath & "/temp.html")
  End Sub

  Private Sub video_TextChanged(sender As System.Object, e As System.EventArgs) Handles video.TextChanged
    ' Every title change, including the one Timer1 makes, resets the caption and label, which
    ' drops any 『』 prefix set earlier.
    Me.Text = video.Text
    Label1.Text = "正在播放：" & video.Text
  End Sub

  ''' <summary>
  ''' Waits for WebBrowser2's info document, writes it to api.xml, takes its cid and reloads the
  ''' fields through Timer1.
  ''' </summary>
  Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
    ' The timer keeps ticking until WebBrowser2 has finished loading, and it is turned off before
    ' the work so the document is handled only once.
    If WebBrowser2.IsBusy Then Exit Sub
    Timer2.Enabled = False
    Dim output As String = WebBrowser2.DocumentText
    ' api.xml is overwritten with the whole document, written as UTF-8 by default, and Timer1
    ' reads it back line by line as UTF-8.
    My.Computer.FileSystem.WriteAllText(Application.StartupPath + "\api.xml", output, False)
    ' Two matches pull out the id: a line <cid>12345</cid> gives cidTag "cid>12345</cid" and then
    ' "12345". With no cid element both matches are empty, cidinfo becomes "" and no page is
    ' written.
    Dim cidTag As String = System.Text.RegularExpressions.Regex.Match(output, "cid>[0-9]*</cid").ToString()
    cidinfo.Text = System.Text.RegularExpressions.Regex.Match(cidTag, "[0-9]{1,99999999}").ToString()
    ' Timer1 starts only after api.xml is on disk, because every field it fills is read from that
    ' file.
    Timer1.Enabled = True
  End Sub

  ''' <summary>
  ''' A page item of the 换P menu: its Tag is the page number.
  ''' </summary>
  Private Sub gotop_Click(sender As System.Object, e As System.EventArgs)
    ' Tag holds the page number given when the menu was built, so clicking "3 P" puts "3" in p
    ' before the reparse handler runs with the same sender.
    p.Text = sender.Tag
    重新解析重新调用BIPCToolStripMenuItem_Click(sender, e)
  End Sub

  Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
    Me.Close()
  End Sub

  Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
    ' Any state other than Normal, minimized included, goes back to Normal.
    If Me.WindowState = FormWindowState.Normal Then
      Me.WindowState = FormWindowState.Maximized
    Else
      Me.WindowState = FormWindowState.Normal
    End If
  End Sub

  Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
    Me.WindowState = FormWindowState.Minimized
  End Sub

  Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
    ' Button5's caption is the pin state: "取消" means the window is on top, and Timer3, Timer4 and
    ' Timer5 read it to set TopMost back after forcing it on.
    If Button5.Text = "取消" Then
      Me.TopMost = False
      Button5.Text = "置顶"
    Else
      Me.TopMost = True
      Button5.Text = "取消"
    End If
  End Sub

  Private Sub TrackBar1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles TrackBar1.ValueChanged
    ' Higher values make the window more transparent: 0 gives opacity 1.0 and 30 gives 0.7.
    Me.Opacity = (100 - TrackBar1.Value) / 100
  End Sub

  Private Sub re_Click(sender As System.Object, e As System.EventArgs) Handles re.Click
    ' The iku menu opens just under the button's bottom-left corner.
    iku.Show(re, New Point(0, re.Height))
  End Sub

  Private Sub 重新加载ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 重新加载ToolStripMenuItem.Click
    WebBrowser1.Refresh()
  End Sub

  Private Sub 下载视频音乐QwQToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 下载视频音乐QwQToolStripMenuItem.Click
    Process.Start("http://www.bilibilijj.com/video/av" & aid.Text)
  End Sub

  Private Sub 切换迷你播放器不能发弹幕ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 切换迷你播放器不能发弹幕ToolStripMenuItem.Click
    Dim appPath As String = (Application.StartupPath & "/temp.html")
    ' Any existing temp.html is deleted permanently, not sent to the recycle bin, before the mini
    ' page is written, and only error dialogs can appear.
    Dim pathExists As Boolean = My.Computer.FileSystem.FileExists(appPath)
    If Not pathExists Then
    Else
      My.Computer.FileSystem.DeleteFile(appPath, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
    End If
    ' The mini page puts a share address with aid and page between mini2 and mini3: aid 100 and p
    ' 2 give "...100&page=2".
    My.Computer.FileSystem.WriteAllText(Application.StartupPath & "/temp.html", mini1.Text & "http://share.acg.tv/flash" & mini2.Text & aid.Text & "&page=" & p.Text & mini3.Text, False, System.Text.Encoding.Default)
    WebBrowser1.Navigate(Application.StartupPath & "/temp.html")
    Me.Text = "『迷你』 " & video.Text
    Label1.Text = "正在播放：『迷你』 " & video.Text
  End Sub
  Private Sub upzhu_TextChanged(sender As System.Object, e As System.EventArgs) Handles upzhu.TextChanged
    在首页窗口访问UPToolStripMenuItem.Text = "用首页窗口进入UP主：" & upzhu.Text & " 的空间"
  End Sub
  Private Sub 在首页窗口访问UPToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 在首页窗口访问UPToolStripMenuItem.Click
    ' If no uploader id was read, the user gets a message and no URL is built. A file without a mid
    ' line leaves the scan its last line, "</info>", as for from and tag below.
    If upmid.Text = "" Or upmid.Text = "</info>" Then
      MsgBox("额。。。客户端开小差没有获取到UP主账号")
    Else
      ' MetroForm is held topmost while its browser is sent to the space page for this uploader
      ' id, and is released right after.
      MetroForm.TopMost = True
      MetroForm.WebBrowser1.Navigate("http://space.bilibili.com/" & upmid.Text)
      MetroForm.TopMost = False
    End If
  End Sub
  Private Sub 视频信息ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 视频信息ToolStripMenuItem.Click
    ' Fields here come from Timer1's reads of api.xml; any field Timer1 skipped or never reached
    ' shows whatever it held before.
    MsgBox("视频名称：" & video.Text & vbCrLf & vbCrLf & "弹幕ID：" & cidinfo.Text & "  视频源：" & from.Text & vbCrLf & vbCrLf & "UP主：" & upzhu.Text & "  投稿时间：" & fabu.Text & "  分类：" & fenlei.Text & vbCrLf & vbCrLf & "硬币：" & coin.Text & "  播放：" & playshu.Text & "  收藏：" & shoucang.Text & "  总P数：" & allpages.Text & "  当前P数：" & p.Text & vbCrLf & vbCrLf & "标签(TAG)：" & vbCrLf & tag.Text & vbCrLf & vbCrLf & "视频简介：" & vbCrLf & jieshao.Text & vbCrLf, , "视频信息  AV" & aid.Text)
  End Sub
  Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
    ' Timer4 is armed first so the loading text can appear during the DoEvents calls below, and
    ' Timer1 turns itself off so this long tick runs only once.
    Timer4.Enabled = True
    Timer1.Enabled = False
    My.Application.DoEvents()
    Try
      ' failures is Object and starts as Nothing on every tick, so the count of silent retries
      ' begins again each time Timer1 runs.
      Dim failures As Object
      ' The whole read starts again from the title after any exception. It ends when every field
      ' is read, when aid is empty, or when the user declines a retry.
      Do
        Try
          ' DoEvents on every pass keeps the window responsive between retries and lets Timer4
          ' tick.
          My.Application.DoEvents()
          If cidinfo.Text = "" Then
            GoTo readAuthor
          End If
          ' WebRequest on a local path opens api.xml as a file. Each field reopens it and scans
          ' from the top, so the order of elements in the file does not matter.
          Dim stream As System.IO.Stream = System.Net.WebRequest.Create(Application.StartupPath & "\api.xml").GetResponse().GetResponseStream()
          Dim sr As New StreamReader(stream, Encoding.UTF8)
          Dim strResult As String = Nothing
          While Not sr.EndOfStream
            ' Each line is trimmed, and the first one that starts with the tag wins with both tags
            ' removed: "  <title>Foo</title>" gives "Foo". A value spread over several lines keeps
            ' only its first line, with no closing tag to strip.
            strResult = sr.ReadLine().Trim
            If strResult.StartsWith("<title>") Then
              strResult = strResult.Replace("<title>", "").Replace("</title>", "")
              Exit While
            End If
          End While
          sr.Close()
          stream.Close()
          ' Setting video fires video_TextChanged, which rewrites the caption and the label.
          video.Text = strResult
readAuthor:
          ' An empty aid skips every remaining field through the label chain, and the test before
          ' the page count leaves the loop. An empty cidinfo skips only the title.
          If aid.Text = "" Then
            GoTo readMid
          End If
          Dim stream4 As System.IO.Stream = System.Net.WebRequest.Create(Application.StartupPath & "\api.xml").GetResponse().GetResponseStream()
          Dim sr4 As New StreamReader(stream4, Encoding.UTF8)
          Dim strResult4 As String = Nothing
          While Not sr4.EndOfStream
            strResult4 = sr4.ReadLine().Trim
            If strResult4.StartsWith("<author>") Then
              strResult4 = strResult4.Replace("<author>", "").Replace("</author>", "")
              Exit While
            End If
          End While
          sr4.Close()
          stream4.Close()
          ' upzhu also relabels the uploader menu item through upzhu_TextChanged, and its value
          ' "搬" steers the player choice after the loop.
          upzhu.Text = strResult4
readMid:
          If aid.Text = "" Then
            GoTo readDescription
          End If
          Dim stream42 As System.IO.Stream = System.Net.WebRequest.Create(Application.StartupPath & "\api.xml").GetResponse().GetResponseStream()
          Dim sr42 As New StreamReader(stream42, Encoding.UTF8)
          Dim strResult42 As String = Nothing
          While Not sr42.EndOfStream
            strResult42 = sr42.ReadLine().Trim
            If strResult42.StartsWith("<mid>") Then
              strResult42 = strResult42.Replace("<mid>", "").Replace("</mid>", "")
              Exit While
            End If
          End While
          sr42.Close()
          stream42.Close()
          upmid.Text = strResult42
readDescription:
          If aid.Text = "" Then
            GoTo readPlay
          End If
          Dim stream37 As System.IO.Stream = System.Net.WebRequest.Create(Application.StartupPath & "\api.xml").GetResponse().GetResponseStream()
          Dim sr37 As New StreamReader(stream37, Encoding.UTF8)
          Dim strResult37 As String = Nothing
          While Not sr37.EndOfStream
            strResult37 = sr37.ReadLine().Trim
            If strResult37.StartsWith("<description>") Then
              strResult37 = strResult37.Replace("<description>", "").Replace("</description>", "")
              Exit While
            End If
          End While
          sr37.Close()
          stream37.Close()
          jieshao.Text = strResult37
readPlay:
          If aid.Text = "" Then
            GoTo readCoins
          End If
          Dim stream47 As System.IO.Stream = System.Net.WebRequest.Create(Application.StartupPath & "\api.xml").GetResponse().GetResponseStream()
          Dim sr47 As New StreamReader(stream47, Encoding.UTF8)
          Dim strResult47 As String = Nothing
          While Not sr47.EndOfStream
            strResult47 = sr47.ReadLine().Trim
            If strResult47.StartsWith("<play>") Then
              strResult47 = strResult47.Replace("<play>", "").Replace("</play>", "")
              Exit While
            End If
          End While
          sr47.Close()
          stream47.Close()
          playshu.Text = strResult47
readCoins:
          If aid.Text = "" Then
            GoTo readFavorites
          End If
          Dim stream41 As System.IO.Stream = System.Net.WebRequest.Create(Application.StartupPath & "\api.xml").GetResponse().GetResponseStream()
          Dim sr41 As New StreamReader(stream41, Encoding.UTF8)
          Dim strResult41 As String = Nothing
          While Not sr41.EndOfStream
            strResult41 = sr41.ReadLine().Trim
            If strResult41.StartsWith("<coins>") Then
              strResult41 = strResult41.Replace("<coins>", "").Replace("</coins>", "")
              Exit While
            End If
          End While
          sr41.Close()
          stream41.Close()
          coin.Text = strResult41
readFavorites:
          If aid.Text = "" Then
            GoTo readCreatedAt
          End If
          Dim stream1 As System.IO.Stream = System.Net.WebRequest.Create(Application.StartupPath & "\api.xml").GetResponse().GetResponseStream()
          Dim sr1 As New StreamReader(stream1, Encoding.UTF8)
          Dim strResult1 As String = Nothing
          While Not sr1.EndOfStream
            strResult1 = sr1.ReadLine().Trim
            If strResult1.StartsWith("<favorites>") Then
              strResult1 = strResult1.Replace("<favorites>", "").Replace("</favorites>", "")
              Exit While
            End If
          End While
          sr1.Close()
          stream1.Close()
          shoucang.Text = strResult1
readCreatedAt:
          If aid.Text = "" Then
            GoTo readTag
          End If
          Dim stream2 As System.IO.Stream = System.Net.WebRequest.Create(Application.StartupPath & "\api.xml").GetResponse().GetResponseStream()
          Dim sr2 As New StreamReader(stream2, Encoding.UTF8)
          Dim strResult2 As String = Nothing
          While Not sr2.EndOfStream
            strResult2 = sr2.ReadLine().Trim
            If strResult2.StartsWith("<created_at>") Then
              strResult2 = strResult2.Replace("<created_at>", "").Replace("</created_at>", "")
              Exit While
            End If
          End While
          sr2.Close()
          stream2.Close()
          fabu.Text = strResult2
readTag:
          If aid.Text = "" Then
            GoTo readFrom
          End If
          Dim stream6 As System.IO.Stream = System.Net.WebRequest.Create(Application.StartupPath & "\api.xml").GetResponse().GetResponseStream()
          Dim sr6 As New StreamReader(stream6, Encoding.UTF8)
          Dim strResult6 As String = Nothing
          While Not sr6.EndOfStream
            strResult6 = sr6.ReadLine().Trim
            If strResult6.StartsWith("<tag>") Then
              strResult6 = strResult6.Replace("<tag>", "").Replace("</tag>", "")
              Exit While
            End If
          End While
          sr6.Close()
          stream6.Close()
          ' tag is tested after the loop: "</info>" here, together with a missing source, marks
          ' the members-only case.
          tag.Text = strResult6
readFrom:
          If aid.Text = "" Then
            GoTo readTypename
          End If
          Dim stream7 As System.IO.Stream = System.Net.WebRequest.Create(Application.StartupPath & "\api.xml").GetResponse().GetResponseStream()
          Dim sr7 As New StreamReader(stream7, Encoding.UTF8)
          Dim strResult7 As String = Nothing
          While Not sr7.EndOfStream
            strResult7 = sr7.ReadLine().Trim
            If strResult7.StartsWith("<from>") Then
              strResult7 = strResult7.Replace("<from>", "").Replace("</from>", "")
              Exit While
            End If
          End While
          sr7.Close()
          stream7.Close()
          ' from holds the raw source code here; the checks after the loop turn it into a display
          ' name and may swap the player page.
          from.Text = strResult7
readTypename:
          If aid.Text = "" Then
            GoTo readPages
          End If
          Dim stream77 As System.IO.Stream = System.Net.WebRequest.Create(Application.StartupPath & "\api.xml").GetResponse().GetResponseStream()
          Dim sr77 As New StreamReader(stream77, Encoding.UTF8)
          Dim strResult77 As String = Nothing
          While Not sr77.EndOfStream
            strResult77 = sr77.ReadLine().Trim
            If strResult77.StartsWith("<typename>") Then
              strResult77 = strResult77.Replace("<typename>", "").Replace("</typename>", "")
              Exit While
            End If
          End While
          sr77.Close()
          stream77.Close()
          fenlei.Text = strResult77
readPages:
          If aid.Text = "" Then
            Exit Do
          End If
          Dim stream8 As System.IO.Stream = System.Net.WebRequest.Create(Application.StartupPath & "\api.xml").GetResponse().GetResponseStream()
          Dim sr8 As New StreamReader(stream8, Encoding.UTF8)
          Dim strResult8 As String = Nothing
          While Not sr8.EndOfStream
            strResult8 = sr8.ReadLine().Trim
            If strResult8.StartsWith("<pages>") Then
              strResult8 = strResult8.Replace("<pages>", "").Replace("</pages>", "")
              Exit While
            End If
          End While
          sr8.Close()
          stream8.Close()
          ' Setting allpages fires allpages_TextChanged, which builds the 换P menu once per form.
          allpages.Text = strResult8
          ' Leaving here is the only exit after a full read; the Catch either loops again or
          ' leaves on a No.
          Exit Do
        Catch
          ' failures starts as Nothing, so the first four failures only count it up to 4 and loop
          ' again silently. The fifth failure, and every one after it, asks the user, because
          ' failures stays at 4.
          If failures = 4 Then
            ' Label2 is hidden by Timer3 and Timer5, so a hidden label gives the milder prompt
            ' saying the video may still play; while Label2 shows, the prompt urges a retry.
            If Label2.Visible = False Then
              If MessageBox.Show("获取视频信息时出错，但可能视频可以播放，如果不影响观看可以不重试获取" & vbCrLf & "是否重试？", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Exit Do
              End If
            Else
              If MessageBox.Show("解析视频信息出错(建议多次重试)" & vbCrLf & "是否重试？", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Exit Do
              End If
            End If
          Else
            failures = failures + 1
          End If
        End Try
      Loop
    Finally
    End Try
    ' Timer5 clears cid.Text, but it can only tick once messages are pumped. No DoEvents runs
    ' after this point, so the 承包 pages below still read the cid from before this tick.
    Timer5.Enabled = True
    ' The source checks run in this order, and each may rename from.Text. None of the display
    ' names they write matches a later test, so at most one branch acts.
    If from.Text = "vupload" Then
      from.Text = "BiliBili"
      ' The 承包 player is chosen only when the uploader is "搬", the title contains "正版" and
      ' MetroForm's country reads "中国". In another country the default page is rewritten under the
      ' 海外专享 caption, and an uploader other than "搬" only shows 黑屏错误.
      If upzhu.Text = "搬" Then
        If InStr(video.Text, "正版") > 0 Then
          If MetroForm.country.Text = "中国" Then
            ' This page uses cid instead of cidinfo, puts the fixed text "cb" where play goes, and
            ' is written to tempbq.html, so temp.html keeps the default page.
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "/tempbq.html", html1.Text & cid.Text & html2.Text & "cb" & html3.Text, False, System.Text.Encoding.Default)
            WebBrowser1.Navigate(Application.StartupPath & "/tempbq.html")
            Me.Text = "『承包播放器』 " & video.Text
            Label1.Text = "正在播放：『承包播放器』 " & video.Text
            Button4.Visible = True
          Else
            Dim appPath As String = (Application.StartupPath & "/temp.html")
            Dim pathExists As Boolean = My.Computer.FileSystem.FileExists(appPath)
            If Not pathExists Then
            Else
              My.Computer.FileSystem.DeleteFile(appPath, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            End If
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "/temp.html", html1.Text & cidinfo.Text & html2.Text & play.Text & html3.Text, False, System.Text.Encoding.Default)
            WebBrowser1.Navigate(Application.StartupPath & "/temp.html")
            Me.Text = "『海外专享』 " & video.Text
            Label1.Text = "正在播放：『海外专享』 " & video.Text
          End If
        End If
      Else
        黑屏错误.Visible = True
      End If
    End If
    If from.Text = "youku" Then
      from.Text = "优酷"
    End If
    If from.Text = "sina" Then
      from.Text = "新浪"
    End If
    If from.Text = "qq" Then
      from.Text = "腾讯"
    End If

    If from.Text = "mletv" Then
      ' The mletv and iqiyi sources reload the default page content from tempbq.html instead of
      ' temp.html; mletv also shows the mletv control when the uploader is "搬".
      My.Computer.FileSystem.WriteAllText(Application.StartupPath & "/tempbq.html", html1.Text & cidinfo.Text & html2.Text & play.Text & html3.Text, False, System.Text.Encoding.Default)
      WebBrowser1.Navigate(Application.StartupPath & "/tempbq.html")
      Me.Text = "" & video.Text
      Label1.Text = "正在播放：" & video.Text
      from.Text = "移动乐视源"
      If upzhu.Text = "搬" Then
        mletv.Visible = True
      End If
    End If
    If from.Text = "iqiyi" Then
      My.Computer.FileSystem.WriteAllText(Application.StartupPath & "/tempbq.html", html1.Text & cidinfo.Text & html2.Text & play.Text & html3.Text, False, System.Text.Encoding.Default)
      WebBrowser1.Navigate(Application.StartupPath & "/tempbq.html")
      Me.Text = "『海外源』 " & video.Text
      Label1.Text = "正在播放：『海外源』 " & video.Text
      from.Text = "爱奇艺"
    End If
    If from.Text = "letv" Then
      ' letv only gets a display name, plus the 黑屏错误 button when the uploader is "搬", the reverse
      ' of the vupload case.
      from.Text = "乐视云"
      If upzhu.Text = "搬" Then
        黑屏错误.Visible = True
      End If
    End If
    ' "</info>" means api.xml had no from line, so the scan kept its last line. If tag is missing
    ' too, the video is labelled members-only; otherwise the vupload rules above apply and the
    ' source shows as BiliBili.
    If from.Text = "</info>" Then
      If tag.Text = "</info>" Then
        from.Text = "只有会员才能知道的世界"
      Else
        If upzhu.Text = "搬" Then
          If InStr(video.Text, "正版") > 0 Then
            If MetroForm.country.Text = "中国" Then
              My.Computer.FileSystem.WriteAllText(Application.StartupPath & "/tempbq.html", html1.Text & cid.Text & html2.Text & "cb" & html3.Text, False, System.Text.Encoding.Default)
              WebBrowser1.Navigate(Application.StartupPath & "/tempbq.html")
              Me.Text = "『承包播放器』 " & video.Text
              Label1.Text = "正在播放：『承包播放器』 " & video.Text
              Button4.Visible = True
            Else
              Dim appPath As String = (Application.StartupPath & "/temp.html")
              Dim pathExists As Boolean = My.Computer.FileSystem.FileExists(appPath)
              If Not pathExists Then
              Else
                My.Computer.FileSystem.DeleteFile(appPath, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
              End If
              My.Computer.FileSystem.WriteAllText(Application.StartupPath & "/temp.html", html1.Text & cidinfo.Text & html2.Text & play.Text & html3.Text, False, System.Text.Encoding.Default)
              WebBrowser1.Navigate(Application.StartupPath & "/temp.html")
              Me.Text = "『海外专享』 " & video.Text
              Label1.Text = "正在播放：『海外专享』 " & video.Text
            End If
          End If
        Else
          黑屏错误.Visible = True
        End If
        from.Text = "BiliBili"
      End If
    End If
    Timer1.Enabled = False
    ' Timer3 does the final cleanup: it hides Label2, restores the pin state and clears cid.
    Timer3.Enabled = True
  End Sub
  Private Sub 切换到承包播放器BiliBiliToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 切换到承包播放器BiliBiliToolStripMenuItem.Click
    ' Unlike Timer1's automatic switch, this uses cidinfo and writes temp.html, so it still works
    ' after Timer3 or Timer5 has cleared cid.
    My.Computer.FileSystem.WriteAllText(Application.StartupPath & "/temp.html", html1.Text & cidinfo.Text & html2.Text & "cb" & html3.Text, False, System.Text.Encoding.Default)
    WebBrowser1.Navigate(Application.StartupPath & "/temp.html")
    Me.Text = "『承包播放器』 " & video.Text
    Label1.Text = "正在播放：『承包播放器』 " & video.Text
  End Sub
  Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click, 去BiliBiliToolStripMenuItem.Click
    ' An empty aid shows a message instead of opening an address; this handler also serves the
    ' 去BiliBili menu item.
    If aid.Text = "" Then
      MsgBox("额。。。客户端开小差没有获取到AV号")
    Else
      Process.Start("http://www.bilibili.com/video/av" & aid.Text)
    End If
  End Sub
  Private Sub 黑屏错误_Click(sender As System.Object, e As System.EventArgs) Handles 黑屏错误.Click
    ' ContextMenuStrip1 opens at the cursor position.
    ContextMenuStrip1.Show(System.Windows.Forms.Cursor.Position)
  End Sub

  Private Sub Timer3_Tick(sender As System.Object, e As System.EventArgs) Handles Timer3.Tick
    Timer3.Enabled = False
    ' TopMost is forced on and then set back from Button5's caption, so the user's pin choice
    ' survives the tick.
    Me.TopMost = True
    Label2.Visible = False
    If Button5.Text = "取消" Then
      Me.TopMost = True
    Else
      Me.TopMost = False
    End If
    ' Clearing cid leaves cidinfo untouched, because cid_TextChanged ignores empty text.
    cid.Text = ""
  End Sub
  Private Sub Timer4_Tick(sender As System.Object, e As System.EventArgs) Handles Timer4.Tick
    Timer4.Enabled = False
    Me.TopMost = True
    ' Label2 takes the first loading text, load1; Timer5 later replaces it with load2.
    Label2.Text = load1.Text
    If Button5.Text = "取消" Then
      Me.TopMost = True
    Else
      Me.TopMost = False
    End If
  End Sub
  Private Sub Timer5_Tick(sender As System.Object, e As System.EventArgs) Handles Timer5.Tick
    Timer5.Enabled = False
    Label2.Text = load2.Text
    Me.TopMost = True
    ' goback limits this to the first Timer5 tick of the form: MetroForm's browser is allowed to
    ' navigate and is stepped back two entries just once.
    If goback = 0 Then
      MetroForm.WebBrowser1.AllowNavigation = True
      MetroForm.WebBrowser1.GoBack()
      MetroForm.WebBrowser1.GoBack()
      goback = 1
    End If
    If Button5.Text = "取消" Then
      Me.TopMost = True
    Else
      Me.TopMost = False
    End If
    Label2.Visible = False
    cid.Text = ""
  End Sub

  Private Sub PC客户端ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PC客户端ToolStripMenuItem.Click
    Form4.Show()
  End Sub
  Private Sub allpages_TextChanged(sender As System.Object, e As System.EventArgs) Handles allpages.TextChanged
    ' pagenum makes this run once per form. The first text change decides the menu, even when no
    ' count is numeric and the menu is hidden, and later changes such as a retry filling allpages
    ' again add nothing.
    If pagenum = 0 Then
      Dim i As Object
      If IsNumeric(allpages.Text) Then
        ' "1" hides the menu, though the loop below still adds its single item; any other count
        ' goes into the caption.
        If allpages.Text = "1" Then
          换PToolStripMenuItem.Visible = False
        Else
          换PToolStripMenuItem.Text = "换P (" & "共 " & allpages.Text & " P" & ")"
        End If
        If allpages.Text.Length = 0 Then Exit Sub
        ' Items are numbered from 1: a count of 3 gives "换P (共 3 P)" with items "1 P", "2 P" and
        ' "3 P", Tags 1 to 3, each wired to gotop_Click.
        For i = 1 To Integer.Parse(allpages.Text) Step 1
          Dim pageItem As New ToolStripMenuItem
          pageItem.Text = i & " P"
          pageItem.Tag = i
          AddHandler pageItem.Click, AddressOf gotop_Click
          换PToolStripMenuItem.DropDownItems.Add(pageItem)
        Next
      ElseIf IsNumeric(hallpages.Text) Then
        ' When api.xml gave no numeric page count, the hallpages count that MetroForm fills is
        ' used the same way; if neither is numeric, the menu is hidden.
        If hallpages.Text = "1" Then
          换PToolStripMenuItem.Visible = False
        Else
          换PToolStripMenuItem.Text = "换P (" & "共 " & hallpages.Text & " P" & ")"
        End If
        If hallpages.Text.Length = 0 Then Exit Sub
        For i = 1 To Integer.Parse(hallpages.Text) Step 1
          Dim pageItem As New ToolStripMenuItem
          pageItem.Text = i & " P"
          pageItem.Tag = i
          AddHandler pageItem.Click, AddressOf gotop_Click
          换PToolStripMenuItem.DropDownItems.Add(pageItem)
        Next
      Else
        换PToolStripMenuItem.Visible = False
      End If
      pagenum = pagenum + 1
    End If
  End Sub
End Class
