''' <summary>
''' Button1 opens the update page in the default browser.
''' </summary>
Public Class UPDATA

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Process.Start("http://update.videoclient.example/")
    End Sub

End Class
