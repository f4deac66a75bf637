''' <summary>
''' The home window's lookup and account browsers. Mono's WebBrowser always answers Nothing for
''' DocumentStream, which their DocumentCompleted handlers read; this one answers a new stream of
''' the document's text on each read, as the .NET WebBrowser does.
''' </summary>
Public Class DocumentWebBrowser
    Inherits System.Windows.Forms.WebBrowser

    Public Shadows ReadOnly Property DocumentStream As System.IO.Stream
        Get
            Dim stream As System.IO.Stream = MyBase.DocumentStream
            If stream Is Nothing Then stream = New System.IO.MemoryStream(System.Text.Encoding.UTF8.GetBytes(DocumentText))
            Return stream
        End Get
    End Property
End Class
