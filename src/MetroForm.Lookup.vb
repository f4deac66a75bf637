' Turns an av number and page typed on the form into a cid. The menu lookup scrapes a mobile page
' straight into watchcidbox; the other path starts when WebBrowser2 finishes loading and ends by
' opening a player window. The DocumentCompleted handler first asks a third-party API for a
' fallback cid and title. It then pulls the cid and page count out of the loaded document, saves
' the document text to api.xml beside the executable and reads an error code back from that file.
' The cids, the code and the user's answers to prompts then decide whether to open the player,
' open Form7 with the fallback cid, or step WebBrowser1 back twice.
Imports System.Text
Imports System.Web

Partial Public Class MetroForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Receives the cid pulled out by the av-number lookup menu handler.
    ''' </summary>
    Friend WithEvents watchcidbox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its DocumentCompleted event drives the whole player lookup, and its DocumentStream,
    ''' DocumentText and Document body are each read there.
    ''' </summary>
    Friend WithEvents WebBrowser2 As DocumentWebBrowser
    ''' <summary>
    ''' Holds the loaded document text; the HTML check in the lookup is made on its contents.
    ''' </summary>
    Friend WithEvents apitemp As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Looks up the cid for the av number in avbox, and for the page in pbox if one is given, by
    ''' fetching the site's mobile HTML5 page and scraping the comment-file link out of it.
    ''' </summary>
    Private Sub 新BToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 新BToolStripMenuItem.Click
        Try
            ' With no av number, the form hides while the prompt is up and reappears afterwards;
            ' MsgBox with only an OK button returns OK, which is non-zero, so the If is always
            ' taken.
            If avbox.Text = "" Then
                Me.Hide()
                If MsgBox("请先输入AV号") Then
                    Me.Show()
                End If
            ElseIf pbox.Text = "" Then
                ' An empty page box falls back to page 1; the Else branch below builds the same
                ' URL with pbox.Text instead.
                Dim client As System.Net.WebClient = New System.Net.WebClient()
                ' The response is decoded with the system's default ANSI code page rather than
                ' UTF-8; only ASCII digits are taken from it.
                Dim reader As System.IO.StreamReader = New System.IO.StreamReader(client.OpenRead("http://www.bilibili.com/m/html5?aid=" + avbox.Text + "&page=1"), Encoding.Default)
                Dim str As String = reader.ReadToEnd()
                Dim id As String = System.Text.RegularExpressions.Regex.Match(str, "http://comment.bilibili.com/[0-9]*.xml").ToString()
                watchcidbox.Text = System.Text.RegularExpressions.Regex.Match(id, "[0-9]{1,99999999}").ToString()
                reader.Close()


            Else
                Dim client As System.Net.WebClient = New System.Net.WebClient()


                ' Same steps as the page-1 branch, with pbox.Text placed directly in the page
                ' parameter.
                Dim reader As System.IO.StreamReader = New System.IO.StreamReader(client.OpenRead("http://www.bilibili.com/m/html5?aid=" + avbox.Text + "&page=" + pbox.Text), Encoding.Default)

                Dim str As String = reader.ReadToEnd()

                Dim id As String = System.Text.RegularExpressions.Regex.Match(str, "http://comment.bilibili.com/[0-9]*.xml").ToString()

                watchcidbox.Text = System.Text.RegularExpressions.Regex.Match(id, "[0-9]{1,99999999}").ToString()

                reader.Close()
            End If
        Catch
            ' A failed page request, for example with no connection, ends here.
            MsgBox("解析视频信息出错")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the default instance of Form2, which the help-developer menu item also shows.
    ''' </summary>
    Private Sub 无法搜索看专题和个人中心ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 无法搜索看专题和个人中心ToolStripMenuItem.Click
        Form2.Show()
    End Sub

    ''' <summary>
    ''' Opens a third-party video page for the av number in the system's default browser, after the
    ''' same empty-input prompt as the cid lookup.
    ''' </summary>
    Private Sub 下载视频音乐QwQToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles 下载视频音乐QwQToolStripMenuItem1.Click
        If avbox.Text = "" Then
            Me.Hide()

            If MsgBox("请先输入AV号") Then
                Me.Show()

            End If
        Else
            Process.Start("http://www.bilibilijj.com/video/av" + avbox.Text)

        End If
    End Sub

    Private Sub 关于ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 关于ToolStripMenuItem.Click
        Form5.Show()
    End Sub

    ''' <summary>
    ''' Shows the default Form3 instance; the player window created in the DocumentCompleted handler
    ''' is a different object held in a local also named Form3.
    ''' </summary>
    Private Sub 搜索ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 搜索ToolStripMenuItem.Click
        Form3.Show()
    End Sub

    ''' <summary>
    ''' Runs each time WebBrowser2 completes a document and does all its network, file and UI work
    ''' on the UI thread, so the window stops responding while the requests block.
    ''' </summary>
    Private Sub WebBrowser2_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser2.DocumentCompleted
        ' These three are untyped and so hold Object; fallbackCid and title are set either by the
        ' API parsing or by the Catch defaults, so both hold a string once the Try ends.
        Dim cancel
        Dim fallbackCid
        Dim title
        Try


            ' First request: the AvToCid API for avbox and pbox, decoded as UTF-8, supplies the
            ' cid that Form7 receives on the -404/-403 paths.
            Dim client2 As System.Net.WebClient = New System.Net.WebClient()

            Dim reader3 As System.IO.StreamReader = New System.IO.StreamReader(client2.OpenRead("http://www.bilibilijj.com/Api/AvToCid/" + avbox.Text + "/" + pbox.Text), Encoding.UTF8)

            Dim str3 As String = reader3.ReadToEnd()
            ' The JSON in this response has its quotes escaped as &quot;. For example, the text
            ' cid&quot;:678} matches, and the digit step below turns it into "678".
            Dim id3 As String = System.Text.RegularExpressions.Regex.Match(str3, "cid&quot;:[0-9]*}").ToString()


            fallbackCid = System.Text.RegularExpressions.Regex.Match(id3, "[0-9]{1,99999999}").ToString()

            ' A second, separate request to the same URL supplies the title; any exception in
            ' either request or parse replaces both values with the Catch defaults.
            Dim client4 As System.Net.WebClient = New System.Net.WebClient()

            Dim reader4 As System.IO.StreamReader = New System.IO.StreamReader(client4.OpenRead("http://www.bilibilijj.com/Api/AvToCid/" + avbox.Text + "/" + pbox.Text), Encoding.UTF8)

            Dim str4 As String = reader4.ReadToEnd()
            ' The greedy .* runs up to the last ",&quot;cid" in the text, so the two Replace calls
            ' below leave only the title. For example, title&quot;:&quot;Foo&quot;,&quot;cid
            ' becomes Foo.
            Dim id4 As String = System.Text.RegularExpressions.Regex.Match(str4, "title&quot;:&quot;.*&quot;,&quot;cid").ToString()


            title = System.Text.RegularExpressions.Regex.Match(id4, ".*").ToString()
            title = Replace(title, "title&quot;:&quot;", "")
            title = Replace(title, "&quot;,&quot;cid", "")
            reader3.Close()
            reader4.Close()
        Catch
            ' The string "null" and a fixed banner title are what Form7 receives when the API
            ' could not be read.
            fallbackCid = "null"
            title = "正在使用 BiliPlayer V2 测试版"
        End Try


        ' Like the variables above, these are Object; if reading fails and the user gives up, they
        ' stay Nothing, which compares equal to "" in the later checks, so that case follows the
        ' empty-cid paths.
        Dim xmlCid
        Dim viewCid
        Dim xmlPages
        Dim viewPages
' Target of the retry in the Catch below; each retry re-runs all four reads from the top of this
' block.
RETRY:
        Try
            Dim reader20 As New System.IO.StreamReader(webbrowser2.DocumentStream)
            Dim str20 As String = reader20.ReadToEnd()
            ' Pattern for the coloured tree the browser renders when it displays an XML file,
            ' where tag names and values each sit in their own SPAN; it matches the cid element,
            ' with its digits in the tx SPAN between the opening and closing names.
            Dim id20 As String = System.Text.RegularExpressions.Regex.Match(str20, "cid</SPAN><SPAN class=""m"">&gt;</SPAN><SPAN class=""tx"">[0-9]*</SPAN><SPAN class=""m"">&lt;/</SPAN><SPAN class=""t"">cid").ToString()

            Dim reader22 As New System.IO.StreamReader(webbrowser2.DocumentStream)
            Dim str22 As String = reader22.ReadToEnd()
            ' Pattern for the same element in plain XML text, for example cid>678</cid, for
            ' documents not rendered as a tree.
            Dim id22 As String = System.Text.RegularExpressions.Regex.Match(str22, "cid>[0-9]*</cid").ToString()

            Dim reader21 As New System.IO.StreamReader(webbrowser2.DocumentStream)
            Dim str21 As String = reader21.ReadToEnd()
            ' Page-count counterpart of the tree pattern, matching the digits of the pages
            ' element.
            Dim id21 As String = System.Text.RegularExpressions.Regex.Match(str21, "pages</SPAN><SPAN class=""m"">&gt;</SPAN><SPAN class=""tx"">[0-9]*</SPAN><SPAN class=""m"">&lt;/</SPAN><SPAN class=""t"">pages").ToString()

            Dim reader23 As New System.IO.StreamReader(webbrowser2.DocumentStream)
            Dim str23 As String = reader23.ReadToEnd()

            ' Plain-XML page-count pattern, matching text such as pages>3</pages.
            Dim id23 As String = System.Text.RegularExpressions.Regex.Match(str22, "pages>[0-9]*</pages").ToString()

            ' xmlCid and xmlPages come from the raw-XML patterns, and viewCid and viewPages come from
            ' the highlighted-view patterns. Usually only one pair is non-empty, and that decides
            ' which branch below is used.
            xmlCid = System.Text.RegularExpressions.Regex.Match(id22, "[0-9]{1,99999999}").ToString()
            viewCid = System.Text.RegularExpressions.Regex.Match(id20, "[0-9]{1,99999999}").ToString()
            xmlPages = System.Text.RegularExpressions.Regex.Match(id23, "[0-9]{1,99999999}").ToString()
            viewPages = System.Text.RegularExpressions.Regex.Match(id21, "[0-9]{1,99999999}").ToString()

            reader20.Close()
            reader22.Close()
        Catch
            ' Choosing No gives up and continues with whatever the cids and page counts hold;
            ' choosing Yes re-reads the document.
            If MessageBox.Show("初始化播放器出错(建议多次重试)" + vbCrLf + "是否重试？", "", MessageBoxButtons.YesNo) = DialogResult.No Then
                cancel = True
            Else
                GoTo RETRY
            End If
        End Try

        ' A new player window is created for each completed document; the local name Form3 hides
        ' the form's default Form3 instance for the rest of this method.
        Dim Form3 = New player
        Dim output As String
        Dim reader As System.IO.StreamReader

        reader = New System.IO.StreamReader(WebBrowser2.DocumentStream)

        output = reader.ReadToEnd()
        reader.Close()
        apitemp.Text = output

        ' The stream text read just above is replaced by DocumentText, and that is what gets
        ' written to api.xml, overwriting any earlier copy.
        output = WebBrowser2.DocumentText
        My.Computer.FileSystem.WriteAllText(Application.StartupPath + "\api.xml", output, False)

        apitemp.Text = output
        ' A document starting with <HTML> is the browser's rendered tree of an XML file rather
        ' than the XML itself, so its visible body text is taken instead.
        If apitemp.Text.StartsWith("<HTML>") Then
            output = WebBrowser2.Document.Body.InnerText

            ' api.xml gets the body text before the Replace calls below; the later line scans trim
            ' each line and test only its start, so tags such as <code> are still found there.
            My.Computer.FileSystem.WriteAllText(Application.StartupPath() + "\api.xml", output, False)

            ' Removes the "- " expand markers and the indentation the tree view adds before the
            ' info element and the XML declaration; the result goes only to apitemp.
            output = output.Replace("- <info>", "<info>").Replace("  </info>", "</info>").Replace("  <?xml version=""1.0"" encoding=""UTF-8"" ?>", "<?xml version=""1.0"" encoding=""UTF-8"" ?>")
            apitemp.Text = output


            Dim codeReader As IO.StreamReader
            ' Reads api.xml back through a request built from its local path, so the scan below
            ' sees exactly what was just written.
            Dim codeStream As IO.Stream = System.Net.WebRequest.Create(Application.StartupPath() + "\api.xml").GetResponse.GetResponseStream
            codeReader = New IO.StreamReader(codeStream, Encoding.UTF8)
            Dim code As String = Nothing
            ' Only a line of the form <code>-503</code> on its own is recognised, giving "-503".
            ' If no such line exists, code keeps the last line read, or Nothing for an empty file.
            ' Neither matches an error code, so playback goes ahead.
            Do Until codeReader.EndOfStream
                ' Each line is trimmed first, so an indented line such as "  <code>-503</code>"
                ' still starts with <code>.
                code = codeReader.ReadLine.Trim
                If code.StartsWith("<code>") Then
                    code = code.Replace("<code>", "").Replace("</code>", "")
                    Exit Do
                End If
            Loop
            codeReader.Close()
            codeStream.Close()


            Dim reader1 As IO.StreamReader
            ' A second pass over the same file stops at the first line starting with <error> and
            ' strips its tags; that text is held only inside the loop.
            Dim stream1 As IO.Stream = System.Net.WebRequest.Create(Application.StartupPath() + "\api.xml").GetResponse.GetResponseStream
            reader1 = New IO.StreamReader(stream1, Encoding.UTF8)
            Do Until reader1.EndOfStream
                Dim errorText
                errorText = reader1.ReadLine.Trim
                If errorText.StartsWith("<error>") Then
                    errorText = errorText.Replace("<error>", "").Replace("</error>", "")
                    Exit Do
                End If
            Loop
            reader1.Close()
            stream1.Close()

            ' The cid from the highlighted view (viewCid) takes priority, then the raw-XML cid
            ' (xmlCid). If both are empty, the literal "</info>" is passed as the cid.
            If viewCid = "" Then
                If xmlCid = "" Then

                    ' Only these four codes prompt; any other code, including none found, opens
                    ' the player directly. Each code matches exactly one of the three Ifs below,
                    ' so at most one prompt appears.
                    If code = "-503" Or code = "-500" Or code = "-404" Or code = "-403" Then
                        If code = "-503" Then
                            ' -503 and -500 ask whether to play anyway: No steps WebBrowser1 back
                            ' two entries, and Yes opens the player with the cid this branch has.
                            If MessageBox.Show("解析速度过快，接口被禁用大约1小时，可以尝试断网重新获取IP" + vbCrLf + "是否强制播放？", "", MessageBoxButtons.YesNo) = DialogResult.No Then
                                cancel = True
                                WebBrowser1.GoBack()
                                WebBrowser1.GoBack()
                            Else
                                ' The player is shown before its fields are filled, so code in its
                                ' Load event sees cid, aid and p still empty; the values arrive on
                                ' the lines straight after.
                                Form3.Show()
                                Form3.cid.Text = "</info>"
                                Form3.aid.Text = avbox.Text
                                Form3.p.Text = pbox.Text
                            End If
                        End If
                        If code = "-500" Then
                            If MessageBox.Show("解析服务器拒绝请求（通常为主站问题）" + vbCrLf + "是否强制播放？", "", MessageBoxButtons.YesNo) = DialogResult.No Then
                                cancel = True
                                WebBrowser1.GoBack()
                                WebBrowser1.GoBack()
                            Else
                                Form3.Show()
                                Form3.cid.Text = "</info>"
                                Form3.aid.Text = avbox.Text
                                Form3.p.Text = pbox.Text
                            End If
                        End If
                        If code = "-404" Or code = "-403" Then
                            If MessageBox.Show("该视频不存在或被删除、未审核 (可能需要登陆账号)" + vbCrLf + "是否尝试破解？", "", MessageBoxButtons.YesNo) = DialogResult.No Then
                                cancel = True
                                WebBrowser1.GoBack()
                                WebBrowser1.GoBack()
                            Else
                                ' -404 and -403 offer Form7 instead of the player, using the API
                                ' cid and title gathered at the top of this method rather than a
                                ' cid parsed from the document.
                                Dim Form7 = New Form7
                                Form7.cid.Text = fallbackCid

                                Form7.Label1.Text = title
                                Form7.Show()
                                WebBrowser1.GoBack()
                                WebBrowser1.GoBack()
                            End If
                        End If
                    Else
                        ' With no error code, the player opens with the literal "</info>" as its
                        ' cid, and hallpages is left unset because no page count pairs with it.
                        Form3.Show()
                        Form3.cid.Text = "</info>"
                        Form3.aid.Text = avbox.Text
                        Form3.p.Text = pbox.Text
                    End If
                Else
                    If code = "-503" Or code = "-500" Or code = "-404" Or code = "-403" Then
                        If code = "-503" Then
                            If MessageBox.Show("解析速度过快，接口被禁用大约1小时，可以尝试断网重新获取IP" + vbCrLf + "是否强制播放？", "", MessageBoxButtons.YesNo) = DialogResult.No Then
                                cancel = True

                                WebBrowser1.GoBack()
                                WebBrowser1.GoBack()
                            Else
                                Form3.Show()
                                Form3.cid.Text = xmlCid
                                ' The page count is passed from the same form of the document that
                                ' supplied the cid, so xmlCid pairs with xmlPages and viewCid with
                                ' viewPages.
                                Form3.hallpages.Text = xmlPages
                                Form3.aid.Text = avbox.Text
                                Form3.p.Text = pbox.Text
                            End If
                        End If
                        If code = "-500" Then
                            If MessageBox.Show("解析服务器拒绝请求（通常为主站问题）" + vbCrLf + "是否强制播放？", "", MessageBoxButtons.YesNo) = DialogResult.No Then
                                cancel = True
                                WebBrowser1.GoBack()
                                WebBrowser1.GoBack()
                            Else
                                Form3.Show()
                                Form3.cid.Text = xmlCid
                                Form3.hallpages.Text = xmlPages
                                Form3.aid.Text = avbox.Text
                                Form3.p.Text = pbox.Text
                            End If
                        End If
                        If code = "-404" Or code = "-403" Then
                            If MessageBox.Show("该视频不存在或被删除、未审核 (可能需要登陆账号)" + vbCrLf + "是否尝试破解？", "", MessageBoxButtons.YesNo) = DialogResult.No Then
                                cancel = True
                                WebBrowser1.GoBack()
                                WebBrowser1.GoBack()
                            Else
                                Dim Form7 = New Form7
                                Form7.cid.Text = fallbackCid

                                Form7.Label1.Text = title
                                Form7.Show()
                                WebBrowser1.GoBack()
                                WebBrowser1.GoBack()
                            End If
                        End If

                    Else
                        Form3.Show()
                        Form3.cid.Text = xmlCid
                        Form3.hallpages.Text = xmlPages
                        Form3.aid.Text = avbox.Text
                        Form3.p.Text = pbox.Text
                    End If
                End If
            Else
                ' This branch passes viewCid with viewPages; the same three prompts apply as in
                ' the xmlCid branch.
                If code = "-503" Or code = "-500" Or code = "-404" Or code = "-403" Then
                    If code = "-503" Then
                        If MessageBox.Show("解析速度过快，接口被禁用大约1小时，可以尝试断网重新获取IP" + vbCrLf + "是否强制播放？", "", MessageBoxButtons.YesNo) = DialogResult.No Then
                            cancel = True

                            WebBrowser1.GoBack()
                            WebBrowser1.GoBack()
                        Else
                            Form3.Show()
                            Form3.cid.Text = viewCid
                            Form3.hallpages.Text = viewPages
                            Form3.aid.Text = avbox.Text
                            Form3.p.Text = pbox.Text
                        End If
                    End If
                    If code = "-500" Then
                        If MessageBox.Show("解析服务器拒绝请求（通常为主站问题）" + vbCrLf + "是否强制播放？", "", MessageBoxButtons.YesNo) = DialogResult.No Then
                            cancel = True
                            WebBrowser1.GoBack()
                            WebBrowser1.GoBack()
                        Else
                            Form3.Show()
                            Form3.cid.Text = viewCid
                            Form3.hallpages.Text = viewPages

                            Form3.aid.Text = avbox.Text
                            Form3.p.Text = pbox.Text
                        End If
                    End If
                    If code = "-404" Or code = "-403" Then
                        If MessageBox.Show("该视频不存在或被删除、未审核 (可能需要登陆账号)" + vbCrLf + "是否尝试破解？", "", MessageBoxButtons.YesNo) = DialogResult.No Then
                            cancel = True
                            WebBrowser1.GoBack()
                            WebBrowser1.GoBack()
                        Else
                            Dim Form7 = New Form7
                            Form7.cid.Text = fallbackCid

                            Form7.Label1.Text = title
                            Form7.Show()
                            WebBrowser1.GoBack()
                            WebBrowser1.GoBack()
                        End If
                    End If
                Else
                    Form3.Show()
                    Form3.cid.Text = viewCid
                    Form3.hallpages.Text = viewPages
                    Form3.aid.Text = avbox.Text
                    Form3.p.Text = pbox.Text
                End If
            End If
        Else
            ' The document was not wrapped in HTML, so api.xml already holds what DocumentText
            ' returned. The same decision tree follows, with the code read from that file.
            Dim reader1 As IO.StreamReader
            ' In this branch only the code scan runs; there is no <error> pass.
            Dim stream1 As IO.Stream = System.Net.WebRequest.Create(Application.StartupPath() + "\api.xml").GetResponse.GetResponseStream
            reader1 = New IO.StreamReader(stream1, Encoding.UTF8)
            Dim code As String = Nothing
            Do Until reader1.EndOfStream
                code = reader1.ReadLine.Trim
                If code.StartsWith("<code>") Then
                    code = code.Replace("<code>", "").Replace("</code>", "")
                    Exit Do
                End If
            Loop
            reader1.Close()
            stream1.Close()
            ' From here, the choice between "</info>", xmlCid and viewCid and the prompts for each
            ' code follow the HTML branch above.
            If viewCid = "" Then
                If xmlCid = "" Then

                    If code = "-503" Or code = "-500" Or code = "-404" Or code = "-403" Then
                        If code = "-503" Then
                            If MessageBox.Show("解析速度过快，接口被禁用大约1小时，可以尝试断网重新获取IP" + vbCrLf + "是否强制播放？", "", MessageBoxButtons.YesNo) = DialogResult.No Then
                                cancel = True
                                WebBrowser1.GoBack()
                                WebBrowser1.GoBack()
                            Else
                                Form3.Show()
                                Form3.cid.Text = "</info>"
                                Form3.aid.Text = avbox.Text
                                Form3.p.Text = pbox.Text
                            End If
                        End If
                        If code = "-500" Then
                            If MessageBox.Show("解析服务器拒绝请求（通常为主站问题）" + vbCrLf + "是否强制播放？", "", MessageBoxButtons.YesNo) = DialogResult.No Then
                                cancel = True
                                WebBrowser1.GoBack()
                                WebBrowser1.GoBack()
                            Else
                                Form3.Show()
                                Form3.cid.Text = "</info>"
                                Form3.aid.Text = avbox.Text
                                Form3.p.Text = pbox.Text
                            End If
                        End If
                        If code = "-404" Or code = "-403" Then
                            If MessageBox.Show("该视频不存在或被删除、未审核 (可能需要登陆账号)" + vbCrLf + "是否尝试破解？", "", MessageBoxButtons.YesNo) = DialogResult.No Then
                                cancel = True
                                WebBrowser1.GoBack()
                                WebBrowser1.GoBack()
                            Else
                                Dim Form7 = New Form7
                                Form7.cid.Text = fallbackCid

                                Form7.Label1.Text = title
                                Form7.Show()
                            End If
                        End If
                    Else
                        Form3.Show()
                        Form3.cid.Text = "</info>"
                        Form3.aid.Text = avbox.Text
                        Form3.p.Text = pbox.Text
                    End If
                Else
                    If code = "-503" Or code = "-500" Or code = "-404" Or code = "-403" Then
                        If code = "-503" Then
                            If MessageBox.Show("解析速度过快，接口被禁用大约1小时，可以尝试断网重新获取IP" + vbCrLf + "是否强制播放？", "", MessageBoxButtons.YesNo) = DialogResult.No Then
                                cancel = True

                                WebBrowser1.GoBack()
                                WebBrowser1.GoBack()
                            Else
                                Form3.Show()
                                Form3.cid.Text = xmlCid
                                Form3.hallpages.Text = xmlPages
                                Form3.aid.Text = avbox.Text
                                Form3.p.Text = pbox.Text
                            End If
                        End If
                        If code = "-500" Then
                            If MessageBox.Show("解析服务器拒绝请求（通常为主站问题）" + vbCrLf + "是否强制播放？", "", MessageBoxButtons.YesNo) = DialogResult.No Then
                                cancel = True
                                WebBrowser1.GoBack()
                                WebBrowser1.GoBack()
                            Else
                                Form3.Show()
                                Form3.cid.Text = xmlCid
                                Form3.hallpages.Text = xmlPages
                                Form3.aid.Text = avbox.Text
                                Form3.p.Text = pbox.Text
                            End If
                        End If
                        If code = "-404" Or code = "-403" Then
                            If MessageBox.Show("该视频不存在或被删除、未审核 (可能需要登陆账号)" + vbCrLf + "是否尝试破解？", "", MessageBoxButtons.YesNo) = DialogResult.No Then
                                cancel = True
                                WebBrowser1.GoBack()
                                WebBrowser1.GoBack()
                            Else
                                Dim Form7 = New Form7
                                Form7.cid.Text = fallbackCid

                                Form7.Label1.Text = title
                                Form7.Show()
                                WebBrowser1.GoBack()
                                WebBrowser1.GoBack()
                            End If
                        End If

                    Else
                        Form3.Show()
                        Form3.cid.Text = xmlCid
                        Form3.hallpages.Text = xmlPages
                        Form3.aid.Text = avbox.Text
                        Form3.p.Text = pbox.Text
                    End If
                End If
            Else
                If code = "-503" Or code = "-500" Or code = "-404" Or code = "-403" Then
                    If code = "-503" Then
                        If MessageBox.Show("解析速度过快，接口被禁用大约1小时，可以尝试断网重新获取IP" + vbCrLf + "是否强制播放？", "", MessageBoxButtons.YesNo) = DialogResult.No Then
                            cancel = True

                            WebBrowser1.GoBack()
                            WebBrowser1.GoBack()
                        Else
                            Form3.Show()
                            Form3.cid.Text = viewCid
                            Form3.hallpages.Text = viewPages
                            Form3.aid.Text = avbox.Text
                            Form3.p.Text = pbox.Text
                        End If
                    End If
                    If code = "-500" Then
                        If MessageBox.Show("解析服务器拒绝请求（通常为主站问题）" + vbCrLf + "是否强制播放？", "", MessageBoxButtons.YesNo) = DialogResult.No Then
                            cancel = True
                            WebBrowser1.GoBack()
                            WebBrowser1.GoBack()
                        Else
                            Form3.Show()
                            Form3.cid.Text = viewCid
                            Form3.hallpages.Text = viewPages
                            Form3.aid.Text = avbox.Text
                            Form3.p.Text = pbox.Text
                        End If
                    End If
                    If code = "-404" Or code = "-403" Then
                        If MessageBox.Show("该视频不存在或被删除、未审核 (可能需要登陆账号)" + vbCrLf + "是否尝试破解？", "", MessageBoxButtons.YesNo) = DialogResult.No Then
                            cancel = True
                            WebBrowser1.GoBack()
                            WebBrowser1.GoBack()
                        Else
                            Dim Form7 = New Form7
                            Form7.cid.Text = fallbackCid

                            Form7.Label1.Text = title
                            Form7.Show()
                            WebBrowser1.GoBack()
                            WebBrowser1.GoBack()
                        End If
                    End If
                Else
                    Form3.Show()
                    Form3.cid.Text = viewCid
                    Form3.hallpages.Text = viewPages
                    Form3.aid.Text = avbox.Text
                    Form3.p.Text = pbox.Text
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows the same default Form2 as the earlier help menu item.
    ''' </summary>
    Private Sub 我要帮助开发者ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 我要帮助开发者ToolStripMenuItem.Click
        Form2.Show()
    End Sub

    Private Sub 我要反馈ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 我要反馈ToolStripMenuItem.Click
        ' Opens a fixed feedback link in the default browser through the shell.
        Process.Start("http://shang.qq.com/wpa/qunwpa?idkey=YOUR_GROUP_IDKEY")
    End Sub

End Class
