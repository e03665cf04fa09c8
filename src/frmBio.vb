''' <summary>
''' Keeps the embedded web browser sized to the form's outer width and height after resizing.
''' </summary>
Public Class frmBio

    Private Sub frmBio_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' ResizeEnd fires once when the user finishes dragging, so the browser doesn't resize
    ''' continuously.
    ''' </summary>
    Private Sub frmBio_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        WebBrowser1.Width = Me.Width
        WebBrowser1.Height = Me.Height
    End Sub
End Class
