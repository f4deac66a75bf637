Namespace My

    ''' <summary>
    ''' My.Computer.FileSystem for the calls the program makes. Mono's Visual Basic runtime deletes a
    ''' file through DeleteDirectory, which throws for every file, so DeleteFile here deletes the
    ''' file itself; the other calls go to the runtime as they are.
    ''' </summary>
    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property FileSystem As FileSystemCalls
            Get
                Return New FileSystemCalls()
            End Get
        End Property
    End Class

    Friend Class FileSystemCalls
        Public Function FileExists(file As String) As Boolean
            Return Microsoft.VisualBasic.FileIO.FileSystem.FileExists(file)
        End Function

        Public Sub DeleteFile(file As String, showUI As Microsoft.VisualBasic.FileIO.UIOption, recycle As Microsoft.VisualBasic.FileIO.RecycleOption)
            System.IO.File.Delete(file)
        End Sub

        Public Sub WriteAllText(file As String, text As String, append As Boolean)
            Microsoft.VisualBasic.FileIO.FileSystem.WriteAllText(file, text, append)
        End Sub

        Public Sub WriteAllText(file As String, text As String, append As Boolean, encoding As System.Text.Encoding)
            Microsoft.VisualBasic.FileIO.FileSystem.WriteAllText(file, text, append, encoding)
        End Sub
    End Class

End Namespace
