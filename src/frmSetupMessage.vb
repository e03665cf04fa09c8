Public Class frmSetupMessage

    ''' <summary>
    ''' The field choice is read from the radio buttons when it is sent; only the texts are copied.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Hide()
        strNew = TextBox1.Text
        strNotConfirmed = TextBox2.Text
    End Sub
End Class
