' Stands in, under Mono only, for the engine of the WebBrowser control, which Mono lacks (a
' renderer): Navigate fetches the address over HTTP and raises DocumentCompleted on the form's
' thread after Navigate has returned; Document.Body.InnerText and InnerHtml give the text fetched.
' A fetch that fails completes nothing, as a page that never loads.
Public Class WebBrowser
    Inherits System.Windows.Forms.WebBrowser

    Public Class Page
        Public Property InnerText As String = ""

        Public ReadOnly Property Body As Page
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property InnerHtml As String
            Get
                Return InnerText
            End Get
        End Property
    End Class

    Public Shadows ReadOnly Property Document As New Page()

    Public Shadows Sub Navigate(urlString As String)
        Dim client As New Net.WebClient()
        AddHandler client.DownloadStringCompleted,
            Sub(sender, e)
                client.Dispose()
                If e.Error Is Nothing Then
                    Document.InnerText = e.Result
                    OnDocumentCompleted(New WebBrowserDocumentCompletedEventArgs(New Uri(urlString)))
                End If
            End Sub
        client.DownloadStringAsync(New Uri(urlString))
    End Sub
End Class
