Public Class Form7

    ''' <summary>
    ''' cid and Label1 are filled in before Show: the window takes the title and plays the cid in
    ''' the V2 player.
    ''' </summary>
    Private Sub Form7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Label1.Text
        WebBrowser1.Navigate("http://static.hdslb.com/play.swf?cid=" & cid.Text)
    End Sub

End Class
