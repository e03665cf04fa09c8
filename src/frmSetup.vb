Public Class frmSetup

    ''' <summary>
    ''' Applies the credentials; QRZ logs in again with them when it is the chosen service.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Hide()
        userName = TextBox1.Text
        passWord = TextBox2.Text
        userNameHamQTH = TextBox3.Text
        passWordHamQTH = TextBox4.Text
        If frmMain.ToolStripMenuItem9.Checked Then frmMain.LogIn()
    End Sub
End Class
