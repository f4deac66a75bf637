Imports System.Web

Public Class Form3

    ''' <summary>
    ''' Opens the site's search results for the keyword in the home window.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        MetroForm.WebBrowser1.Navigate("http://www.bilibili.com/search?keyword=" & HttpUtility.UrlEncode(TextBox1.Text))
        Me.Close()
    End Sub

End Class
