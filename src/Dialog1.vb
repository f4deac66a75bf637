Public Class Dialog1

    ''' <summary>
    ''' The typed address goes into MetroForm.linkbox, whose TextChanged handler plays it.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim address As String = TextBox1.Text
        Me.Close()
        MetroForm.linkbox.Text = address
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

End Class
