''' <summary>
''' On load, the label shows a fixed heading and the version text from MetroForm.nowver.
''' </summary>
Public Class Form5

    Private Sub Form5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "BiliPlayer 哔哩哔哩PC客户端" & vbCrLf & vbCrLf & "版本：" & MetroForm.nowver.Text
    End Sub

End Class
