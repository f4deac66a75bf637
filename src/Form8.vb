Public Class Form8

    ''' <summary>
    ''' The typed content id goes into MetroForm.cidbox, whose TextChanged handler plays it.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim cid As String = TextBox1.Text
        Me.Close()
        MetroForm.cidbox.Text = cid
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

End Class
