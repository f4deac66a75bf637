''' <summary>
''' Opens an address in the default browser for the code's Process.Start(url) calls. Mono 6.8's
''' shell start gives up on an address before it tries the desktop's opener, so when the shell
''' refuses it, xdg-open is run directly, as the shell would on Linux.
''' </summary>
Public NotInheritable Class Process
    Public Shared Function Start(fileName As String) As System.Diagnostics.Process
        Try
            Return System.Diagnostics.Process.Start(fileName)
        Catch ex As System.ComponentModel.Win32Exception
            Return System.Diagnostics.Process.Start(New ProcessStartInfo("xdg-open", """" & fileName & """") With {.UseShellExecute = False})
        End Try
    End Function
End Class
