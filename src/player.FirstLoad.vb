Imports System.IO
Imports System.Globalization.CultureInfo
Imports System.IO.Compression
Imports System.Net
Imports ResizeDirection = BiliPlayer.MetroForm.ResizeDirection

Partial Public Class player
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the feedback page through the program's own Process wrapper, which falls back to
    ''' running xdg-open when the shell start refuses the address.
    ''' </summary>
    Private Sub 我要反馈加QQ群123347089ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 我要反馈加QQ群123347089ToolStripMenuItem.Click
        Process.Start("http://shang.qq.com/wpa/qunwpa?idkey=YOUR_QQ_GROUP_KEY")

    End Sub

    ''' <summary>
    ''' Only a left-button press starts a drag, and a maximized window is never moved, because
    ''' MoveForm is skipped in that state.
    ''' </summary>
    Private Sub Label1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
            MoveForm()
        End If
    End Sub

    ''' <summary>
    ''' Any pointer movement over the title label sets resizeDir back to None, whatever direction it
    ''' held before.
    ''' </summary>
    Private Sub Label1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseMove
        resizeDir = ResizeDirection.None
    End Sub
    ''' <summary>
    ''' Fetches the parse result for page p of video aid, loads the returned text as an address in
    ''' WebBrowser2, then starts Timer2. Here the retry label sits after Label2 is set, so a retry
    ''' leaves the loading label as it is.
    ''' </summary>
    Private Sub reload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles reload.Click
        Label2.Visible = True
        Label2.Text = load1.Text
        ' Answering Yes in the error box jumps back here and repeats the whole request; the loop
        ' ends only on success or on No.
        bipc:
        Try
            ' Lets the loading label repaint before the download blocks the UI thread.
            Application.DoEvents()
            Dim wc As New System.Net.WebClient()
            ' The response is decoded with the system default encoding, and its whole body is
            ' taken as a single address.
            Dim sr As New StreamReader(wc.OpenRead("http://api.videoparser.example/view.php?type=xml&url=1&fav=0&page=" & p.Text & "&id=" & aid.Text), System.Text.Encoding.Default)
            Dim infoUrl As String = sr.ReadToEnd()
            WebBrowser2.Navigate(infoUrl)
            sr.Close()
            Timer2.Enabled = True
        Catch
            ' The bare Catch takes every exception, so any failure in the request, the read or the
            ' navigation gives this same question.
            If MessageBox.Show("连接哔哩哔哩PC客户端解析服务器失败(可能是无网络连接或客户端服务器故障)" & vbCrLf & "是否重试？", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Exit Sub
            Else
                GoTo bipc:
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Makes the same request as reload_Click, but the retry label comes first, so each retry also
    ''' sets Label2 back to the loading text.
    ''' </summary>
    Private Sub 重新解析重新调用BIPCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 重新解析重新调用BIPCToolStripMenuItem.Click
        bipc:
        Label2.Visible = True
        Label2.Text = load1.Text
        Try
            Application.DoEvents()
            Dim wc As New System.Net.WebClient()
            Dim sr As New StreamReader(wc.OpenRead("http://api.videoparser.example/view.php?type=xml&url=1&fav=0&page=" & p.Text & "&id=" & aid.Text), System.Text.Encoding.Default)
            Dim infoUrl As String = sr.ReadToEnd()
            WebBrowser2.Navigate(infoUrl)
            sr.Close()
            Timer2.Enabled = True
        Catch
            If MessageBox.Show("连接哔哩哔哩PC客户端解析服务器失败(可能是无网络连接或客户端服务器故障)" & vbCrLf & "是否重试？", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Exit Sub
            Else
                GoTo bipc:
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Toggles the comment panel, using GroupBox1's visibility as the state. Opening writes com.htm
    ''' beside the executable as com1, the id from aid and com2 joined, in UTF-8, and shows it in
    ''' WebBrowser3; closing blanks the browser and hides the panel.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If GroupBox1.Visible = False Then
            Dim 文件存在 As Boolean
            Dim Path As Object
            Path = Application.StartupPath & "/com.htm"
            文件存在 = My.Computer.FileSystem.FileExists(Path)
            If 文件存在 = False Then
                'Do Nothing
            Else
                ' An existing com.htm is removed first; the program's FileSystem wrapper deletes
                ' the file directly instead of going through the runtime.
                My.Computer.FileSystem.DeleteFile(Path, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
            End If
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "/com.htm", com1.Text & aid.Text & com2.Text, False, System.Text.Encoding.UTF8)
            WebBrowser3.Navigate(Application.StartupPath & "/com.htm")
            GroupBox1.Visible = True
            Button7.Text = "收起评论"
        Else
            ' Blanking the browser unloads the comment page while the panel is hidden.
            WebBrowser3.Navigate("about:blank")
            GroupBox1.Visible = False
            Button7.Text = "展开评论"
        End If
    End Sub
    ''' <summary>
    ''' Runs on every resize. sizetext holds the window mode; the first time the form is maximized
    ''' while sizetext still reads the normal value, the form is restored, given a sizable border,
    ''' maximized again and then made borderless.
    ''' </summary>
    Private Sub player_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If sizetext.Text = "普通" AndAlso Me.WindowState = FormWindowState.Maximized Then
            ' The flag changes before WindowState is touched, because each WindowState assignment
            ' below raises SizeChanged again; those nested calls see the new flag and skip this
            ' block.
            sizetext.Text = "最大化"
            Me.WindowState = FormWindowState.Normal
            Me.FormBorderStyle = FormBorderStyle.Sizable
            Me.WindowState = FormWindowState.Maximized
            If Me.FormBorderStyle = FormBorderStyle.Sizable Then
                Me.FormBorderStyle = FormBorderStyle.None
            End If
        End If
        ' Button2 shows the maximize caption only while the form is normal, and the restore
        ' caption in every other state, minimized included.
        If Me.WindowState = FormWindowState.Normal Then
            Button2.Text = "最大化"
        Else
            Button2.Text = "还原"
        End If
        ' The minimum size scales with screen DPI relative to 96. At 144 DPI the scale is 1.5, so
        ' the buttons hide below 900 by 607.5 pixels; at 96 DPI the limits are 600 by 405.
        Dim g As Graphics = CreateGraphics()
        Dim d As String = g.DpiX.ToString()
        g.Dispose()
        Dim dpiScale As Object
        dpiScale = CDbl(d) / 96
        ' Either dimension being too small is enough to hide both buttons and close the comment
        ' panel.
        If Me.Width < 600 * dpiScale Or Me.Height < 405 * dpiScale Then
            Button8.Visible = False
            Button7.Visible = False
            GroupBox1.Visible = False
        Else
            Button8.Visible = True
            Button7.Visible = True
            ' Growing back shows the buttons but never reopens the panel, so the comment button
            ' gets its open caption back.
            If GroupBox1.Visible = False Then
                Button7.Text = "展开评论"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Gathers the metadata that Timer6_Tick filled into the form's fields into one message box,
    ''' titled with AV and the id from aid.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        MsgBox("视频名称：" & video.Text & vbCrLf & vbCrLf & "弹幕ID：" & cidinfo.Text & "  视频源：" & from.Text & vbCrLf & vbCrLf & "UP主：" & upzhu.Text & "  投稿时间：" & fabu.Text & "  分类：" & fenlei.Text & vbCrLf & vbCrLf & "硬币：" & coin.Text & "  播放：" & playshu.Text & "  收藏：" & shoucang.Text & "  总P数：" & allpages.Text & "  当前P数：" & p.Text & vbCrLf & vbCrLf & "标签(TAG)：" & vbCrLf & tag.Text & vbCrLf & vbCrLf & "视频简介：" & vbCrLf & jieshao.Text & vbCrLf, MsgBoxStyle.OkOnly, "视频信息" & "  AV" & aid.Text)
    End Sub

    ''' <summary>
    ''' Reads the video's metadata from api.xml in the startup folder into the form's fields, then
    ''' picks the player page from the video source. Timer6 turns itself off at once, so the read
    ''' runs once per enabling; Timer4 is enabled before it, Timer5 after it, and the handler ends
    ''' by enabling Timer3.
    ''' </summary>
    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick
        Timer4.Enabled = True
        Timer6.Enabled = False
        Application.DoEvents()
        Dim xmlStream As System.IO.Stream
        ' This local re shadows the form's re control for the whole method; the iku handlers at
        ' the end use the control.
        Dim re As System.IO.StreamReader
        Dim line As string
' Every retry jumps back here and re-reads all fields from the start, title first.
readInfo:
        Try
            Application.DoEvents()

            'title

            If cid.Text = "" Then
                GoTo end1
            End If

            ' api.xml is opened afresh for each field and scanned from its first line every time.
            xmlStream = System.Net.WebRequest.Create(Application.StartupPath & "\api.xml").GetResponse().GetResponseStream()
            re = New System.IO.StreamReader(xmlStream, System.Text.Encoding.UTF8)
            line = Nothing


            ' Takes the first trimmed line that starts with the opening tag and strips both tags,
            ' so an element must sit on one line. If no line matches, line keeps the last line of
            ' the file; for a file ending in </info>, the field then reads </info>, which the
            ' source checks below rely on.
            Do While re.EndOfStream <> True
                line = re.ReadLine().Trim ()
                If line.StartsWith("<title>") = True Then
                    line = line.Replace("<title>", "").Replace("</title>", "")
                    Exit Do
                End If
            Loop

            re.Close()
            xmlStream.Close()

            video.Text = line
end1:



            '以上是title，以下是author

            If aid.Text = "" Then
                GoTo end2
            End If

            ' Each later field repeats this open, scan, close and assign pattern with its own tag.
            xmlStream = System.Net.WebRequest.Create(Application.StartupPath & "\api.xml").GetResponse().GetResponseStream()
            re = New System.IO.StreamReader(xmlStream, System.Text.Encoding.UTF8)
            line = Nothing


            Do While re.EndOfStream <> True
                line = re.ReadLine().Trim ()
                If line.StartsWith("<author>") = True Then
                    line = line.Replace("<author>", "").Replace("</author>", "")
                    Exit Do
                End If
            Loop

            re.Close()
            xmlStream.Close()

            ' upzhu is later compared with a fixed marker to choose the fallback player.
            upzhu.Text = line
end2:


            '以上是author，以下是mid

            If aid.Text = "" Then
                GoTo end3
            End If

            xmlStream = System.Net.WebRequest.Create(Application.StartupPath & "\api.xml").GetResponse().GetResponseStream()
            re = New System.IO.StreamReader(xmlStream, System.Text.Encoding.UTF8)
            line = Nothing


            Do While re.EndOfStream <> True
                line = re.ReadLine().Trim ()
                If line.StartsWith("<mid>") = True Then
                    line = line.Replace("<mid>", "").Replace("</mid>", "")
                    Exit Do
                End If
            Loop

            re.Close()
            xmlStream.Close()

            upmid.Text = line

end3:


            '以上是mid，以下是description

            If aid.Text = "" Then
                GoTo end4
            End If

            xmlStream = System.Net.WebRequest.Create(Application.StartupPath & "\api.xml").GetResponse().GetResponseStream()
            re = New System.IO.StreamReader(xmlStream, System.Text.Encoding.UTF8)
            line = Nothing


            Do While re.EndOfStream <> True
                line = re.ReadLine().Trim ()
                If line.StartsWith("<description>") = True Then
                    line = line.Replace("<description>", "").Replace("</description>", "")
                    Exit Do
                End If
            Loop

            re.Close()
            xmlStream.Close()

            jieshao.Text = line
end4:


            If aid.Text = "" Then
                GoTo end5
            End If

            xmlStream = System.Net.WebRequest.Create(Application.StartupPath & "\api.xml").GetResponse().GetResponseStream()
            re = New System.IO.StreamReader(xmlStream, System.Text.Encoding.UTF8)
            line = Nothing


            Do While re.EndOfStream <> True
                line = re.ReadLine().Trim ()
                If line.StartsWith("<play>") = True Then
                    line = line.Replace("<play>", "").Replace("</play>", "")
                    Exit Do
                End If
            Loop

            re.Close()
            xmlStream.Close()

            playshu.Text = line
end5:


            If aid.Text = "" Then
                GoTo end6
            End If

            xmlStream = System.Net.WebRequest.Create(Application.StartupPath & "\api.xml").GetResponse().GetResponseStream()
            re = New System.IO.StreamReader(xmlStream, System.Text.Encoding.UTF8)
            line = Nothing


            Do While re.EndOfStream <> True
                line = re.ReadLine().Trim ()
                If line.StartsWith("<coins>") = True Then
                    line = line.Replace("<coins>", "").Replace("</coins>", "")
                    Exit Do
                End If
            Loop

            re.Close()
            xmlStream.Close()

            coin.Text = line
end6:


            If aid.Text = "" Then
                GoTo end7
            End If

            xmlStream = System.Net.WebRequest.Create(Application.StartupPath & "\api.xml").GetResponse().GetResponseStream()
            re = New System.IO.StreamReader(xmlStream, System.Text.Encoding.UTF8)
            line = Nothing


            Do While re.EndOfStream <> True
                line = re.ReadLine().Trim ()
                If line.StartsWith("<favorites>") = True Then
                    line = line.Replace("<favorites>", "").Replace("</favorites>", "")
                    Exit Do
                End If
            Loop

            re.Close()
            xmlStream.Close()

            shoucang.Text = line
end7:


            If aid.Text = "" Then
                GoTo end8
            End If

            xmlStream = System.Net.WebRequest.Create(Application.StartupPath & "\api.xml").GetResponse().GetResponseStream()
            re = New System.IO.StreamReader(xmlStream, System.Text.Encoding.UTF8)
            line = Nothing


            Do While re.EndOfStream <> True
                line = re.ReadLine().Trim ()
                If line.StartsWith("<created_at>") = True Then
                    line = line.Replace("<created_at>", "").Replace("</created_at>", "")
                    Exit Do
                End If
            Loop

            re.Close()
            xmlStream.Close()

            fabu.Text = line




end8:

            If aid.Text = "" Then
                GoTo end9
            End If

            xmlStream = System.Net.WebRequest.Create(Application.StartupPath & "\api.xml").GetResponse().GetResponseStream()
            re = New System.IO.StreamReader(xmlStream, System.Text.Encoding.UTF8)
            line = Nothing


            Do While re.EndOfStream <> True
                line = re.ReadLine().Trim ()
                If line.StartsWith("<tag>") = True Then
                    line = line.Replace("<tag>", "").Replace("</tag>", "")
                    Exit Do
                End If
            Loop

            re.Close()
            xmlStream.Close()

            tag.Text = line

end9:

            If aid.Text = "" Then
                GoTo end10
            End If

            xmlStream = System.Net.WebRequest.Create(Application.StartupPath & "\api.xml").GetResponse().GetResponseStream()
            re = New System.IO.StreamReader(xmlStream, System.Text.Encoding.UTF8)
            line = Nothing


            Do While re.EndOfStream <> True
                line = re.ReadLine().Trim ()
                If line.StartsWith("<from>") = True Then
                    line = line.Replace("<from>", "").Replace("</from>", "")
                    Exit Do
                End If
            Loop

            re.Close()
            xmlStream.Close()

            ' from holds the raw source code here; the checks after the Try map it to a display
            ' name and choose the player page.
            from.Text = line
end10:
            If aid.Text = "" Then
                GoTo end11
            End If

            xmlStream = System.Net.WebRequest.Create(Application.StartupPath & "\api.xml").GetResponse().GetResponseStream()
            re = New System.IO.StreamReader(xmlStream, System.Text.Encoding.UTF8)
            line = Nothing


            Do While re.EndOfStream <> True
                line = re.ReadLine().Trim ()
                If line.StartsWith("<typename>") = True Then
                    line = line.Replace("<typename>", "").Replace("</typename>", "")
                    Exit Do
                End If
            Loop

            re.Close()
            xmlStream.Close()

            fenlei.Text = line
end11:
            If aid.Text = "" Then
                GoTo end12
            End If

            xmlStream = System.Net.WebRequest.Create(Application.StartupPath & "\api.xml").GetResponse().GetResponseStream()
            re = New System.IO.StreamReader(xmlStream, System.Text.Encoding.UTF8)
            line = Nothing


            Do While re.EndOfStream <> True
                line = re.ReadLine().Trim ()
                If line.StartsWith("<pages>") = True Then
                    line = line.Replace("<pages>", "").Replace("</pages>", "")
                    Exit Do
                End If
            Loop

            re.Close()
            xmlStream.Close()

            allpages.Text = line
end12:

            '获取cid

            If aid.Text = "" Then
                GoTo end13
            End If

            xmlStream = System.Net.WebRequest.Create(Application.StartupPath & "\api.xml").GetResponse().GetResponseStream()
            re = New System.IO.StreamReader(xmlStream, System.Text.Encoding.UTF8)
            line = Nothing


            Do While re.EndOfStream <> True
                line = re.ReadLine().Trim ()
                If line.StartsWith("<cid>") = True Then
                    line = line.Replace("<cid>", "").Replace("</cid>", "")
                    Exit Do
                End If
            Loop

            re.Close()
            xmlStream.Close()

            ' cid is read last, so the title step at the top tested the value cid had before this
            ' tick.
            cid.Text = line
end13:
        Catch
            ' retries is not reset here, so, starting from 0, the first four failures retry
            ' silently and every failure after that asks the user. Label2, which the reparse
            ' handlers show, picks which question is asked.
            If retries = 4 Then
                If Label2.Visible = False Then
                    If MessageBox.Show("获取视频信息时出错，但可能视频可以播放，如果不影响观看可以不重试获取" & vbCrLf & "是否重试？", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                        ' No leaves the Try and carries on with whatever fields were read before
                        ' the failure.
                        Exit Try
                    Else
                        GoTo readInfo
                    End If
                Else
                    If MessageBox.Show("解析视频信息出错(建议多次重试)" & vbCrLf & "是否重试？", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                        Exit Try
                    Else
                        GoTo readInfo
                    End If
                End If
            Else
                retries += 1
                GoTo readInfo
            End If
        Finally
            'Do Nothing
        End Try

        Timer5.Enabled = True

        ' Source codes are mapped in sequence, and each mapping writes a display name that no
        ' later check matches, so at most one of these branches acts.
        If from.Text = "vupload" Then
            from.Text = "BiliBili"
            ' A fixed uploader marker plus a fixed word in the title selects a substitute player.
            ' When MetroForm.country holds one fixed value it writes tempbq.html with cid and the
            ' literal mode cb; otherwise it rewrites temp.html with cidinfo and the play mode.
            ' Without the marker, 黑屏错误 is shown.
            If upzhu.Text = "搬" Then
                If InStr(video.Text, "正版") > 0 Then
                    If MetroForm.country.Text = "中国" Then
                        ' The page is html1, the id, html2, the mode and html3 joined, in the
                        ' system default encoding; append False replaces any earlier file.
                        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "/tempbq.html", html1.Text & cid.Text & html2.Text & "cb" & html3.Text, False, System.Text.Encoding.Default)
                        WebBrowser1.Navigate(Application.StartupPath & "/tempbq.html")
                        Me.Text = ("『承包播放器』 " & video.Text)
                        Label1.Text = ("正在播放：『承包播放器』 " & video.Text)
                        Button4.Visible = True
                    Else
                        Dim 文件存在 As Boolean
                        Dim Path As Object
                        Path = Application.StartupPath & "/temp.html"
                        文件存在 = My.Computer.FileSystem.FileExists(Path)
                        If 文件存在 = False Then
                            'Do Nothing
                        Else
                            My.Computer.FileSystem.DeleteFile(Path, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                        End If
                        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "/temp.html", html1.Text & cidinfo.Text & html2.Text & play.Text & html3.Text, False, System.Text.Encoding.Default)
                        WebBrowser1.Navigate(Application.StartupPath & "/temp.html")
                        Me.Text = ("『海外专享』 " & video.Text)
                        Label1.Text = ("正在播放：『海外专享』 " & video.Text)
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
            ' The mletv source always writes and loads tempbq.html; with the uploader marker it
            ' writes the same page again, loads it under a different caption, and names the source
            ' as the iqiyi branch does.
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "/tempbq.html", html1.Text & cid.Text & html2.Text & play.Text & html3.Text, False, System.Text.Encoding.Default)
            WebBrowser1.Navigate(Application.StartupPath & "/tempbq.html")
            Me.Text = ("" & video.Text)
            Label1.Text = ("正在播放：" & video.Text)


            from.Text = "移动乐视源"
            If upzhu.Text = "搬" Then
                mletv.Visible = True

                My.Computer.FileSystem.WriteAllText(Application.StartupPath & "/tempbq.html", html1.Text & cid.Text & html2.Text & play.Text & html3.Text, False, System.Text.Encoding.Default)
                WebBrowser1.Navigate(Application.StartupPath & "/tempbq.html")
                Me.Text = ("『智能修复』 " & video.Text)
                Label1.Text = ("正在播放：『智能修复』 " & video.Text)

                from.Text = "爱奇艺"
            End If
        End If


        If from.Text = "iqiyi" Then
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "/tempbq.html", html1.Text & cid.Text & html2.Text & play.Text & html3.Text, False, System.Text.Encoding.Default)
            WebBrowser1.Navigate(Application.StartupPath & "/tempbq.html")
            Me.Text = ("『海外源』 " & video.Text)
            Label1.Text = ("正在播放：『海外源』 " & video.Text)


            from.Text = "爱奇艺"
        End If

        ' Only the display name changes here; no page is written, and the uploader marker shows
        ' 黑屏错误 instead.
        If from.Text = "letv" Then
            from.Text = "乐视云"
            If upzhu.Text = "搬" Then
                黑屏错误.Visible = True
            End If
        End If

        ' from still equals </info> only when api.xml had no from line, by the scan rule above. If
        ' tag is missing too, a fixed notice replaces the source; otherwise the video goes through
        ' the same steps as vupload and gets the same display name.
        If from.Text = "</info>" Then
            If tag.Text = "</info>" Then
                from.Text = "只有会员才能知道的世界"
            Else
                If upzhu.Text = "搬" Then
                    If InStr(video.Text, "正版") > 0 Then
                        If MetroForm.country.Text = "中国" Then
                            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "/tempbq.html", html1.Text & cid.Text & html2.Text & "cb" & html3.Text, False, System.Text.Encoding.Default)
                            WebBrowser1.Navigate(Application.StartupPath & "/tempbq.html")
                            Me.Text = ("『承包播放器』 " & video.Text)
                            Label1.Text = ("正在播放：『承包播放器』 " & video.Text)
                            Button4.Visible = True
                        Else
                            Dim 文件存在 As Boolean
                            Dim Path As Object
                            Path = Application.StartupPath & "/temp.html"
                            文件存在 = My.Computer.FileSystem.FileExists(Path)
                            If 文件存在 = False Then
                                'Do Nothing
                            Else
                                My.Computer.FileSystem.DeleteFile(Path, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)

                            End If
                            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "/temp.html", html1.Text & cidinfo.Text & html2.Text & play.Text & html3.Text, False, System.Text.Encoding.Default)
                            WebBrowser1.Navigate(Application.StartupPath & "/temp.html")
                            Me.Text = ("『海外专享』 " & video.Text)
                            Label1.Text = ("正在播放：『海外专享』 " & video.Text)
                        End If
                    End If
                Else
                    黑屏错误.Visible = True
                End If
                from.Text = "BiliBili"
            End If
        End If

        ' Timer6 is switched off again, and Timer3 takes over once the player page is chosen.
        Timer6.Enabled = False
        Timer3.Enabled = True


    End Sub

    ''' <summary>
    ''' The re control's arrow follows the iku menu: up while it is open, down once it closes.
    ''' </summary>
    Private Sub iku_Closing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosingEventArgs) Handles iku.Closing
        re.Text = "▼"
    End Sub

    Private Sub iku_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles iku.Opening
        re.Text = "▲"
    End Sub

End Class
