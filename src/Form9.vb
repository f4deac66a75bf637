''' <summary>
''' Loads a fixed push page when opened from the menu or when push becomes "1".
''' </summary>
Public Class Form9

    Private Sub Form9_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WebBrowser1.Navigate("http://update.videoclient.example/push.htm")
    End Sub

End Class
