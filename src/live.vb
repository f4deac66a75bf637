Public Class live

    ''' <summary>
    ''' MetroForm fills cid, then aid (the room id), after Show; the room plays once aid is set.
    ''' </summary>
    Private Sub aid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aid.TextChanged
        Me.Text = "直播间 " & aid.Text
        WebBrowser1.Navigate("http://static.hdslb.com/live-static/swf/LivePlayerEx_1.swf?room_id=" & aid.Text & "&cid=" & cid.Text)
    End Sub

End Class
