' Stand-in for Logger32, the logging program that Lookup4Cnty works beside. It plays Logger32's side
' of the registered-message protocol through the same user32 functions: clients shake hands on
' "Logger32 1" .. "Logger32 5", one client a message; it keeps each client's text box, gives the
' handle of its own entry box, sends the contact typed here, and lists what the clients send.
Public Class frmLogger32
    Declare Function PostMessage Lib "user32" Alias "PostMessageA" _
    (ByVal hwnd As IntPtr, ByVal wmsg As IntPtr, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    Declare Function SendMessage Lib "user32" Alias "SendMessageA" _
    (ByVal hwnd As IntPtr, ByVal wMsg As IntPtr, ByVal wParam As IntPtr, ByVal lParam As String) As IntPtr
    Declare Function RegisterWindowMessage Lib "user32" Alias "RegisterWindowMessageA" _
    (ByVal lpString As String) As IntPtr
    Const WM_SETTEXT As Integer = &HC

    ''' <summary>For "Logger32 1" .. "Logger32 5": the message number, the client's form and text box.</summary>
    Friend ReadOnly Messages As IntPtr() = {RegisterWindowMessage("Logger32 1"), RegisterWindowMessage("Logger32 2"),
        RegisterWindowMessage("Logger32 3"), RegisterWindowMessage("Logger32 4"), RegisterWindowMessage("Logger32 5")}
    Friend ReadOnly Clients(4) As IntPtr
    Friend ReadOnly ClientBoxes(4) As IntPtr

    Shared Sub Main()
        Application.Run(New frmLogger32())
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        Dim slot = Array.IndexOf(Messages, New IntPtr(m.Msg))
        If slot >= 0 Then
            ListBox1.Items.Add("Logger32 " & (slot + 1) & ": message " & m.WParam.ToInt64() & ", " & m.LParam.ToInt64())
            ListBox1.TopIndex = ListBox1.Items.Count - 1
            Select Case m.WParam.ToInt64()
                Case 1
                    ' One client a registered message: a second one is refused and tries the next.
                    Dim accepted = Clients(slot) = IntPtr.Zero
                    If accepted Then Clients(slot) = m.LParam
                    PostMessage(m.LParam, Messages(slot), 0, If(accepted, 1, 0))
                Case 2
                    ClientBoxes(slot) = m.LParam
                Case 3
                    PostMessage(Clients(slot), Messages(slot), 3, TextBox1.Handle)
                Case 4
                    Clients(slot) = IntPtr.Zero
                    ClientBoxes(slot) = IntPtr.Zero
            End Select
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>Sends the text into each client's text box, then posts event, as Logger32 does.</summary>
    Private Sub SendToClients(text As String, eventNumber As Integer, value As Integer)
        For slot = 0 To 4
            If Clients(slot) <> IntPtr.Zero Then
                If text IsNot Nothing Then SendMessage(ClientBoxes(slot), WM_SETTEXT, 0, text)
                If eventNumber <> 0 Then PostMessage(Clients(slot), Messages(slot), eventNumber, value)
            End If
        Next
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        SendToClients(TextBox2.Text, 109, 0)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        SendToClients(Nothing, 111, 0)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        SendToClients("<EOR>", 0, 0)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        SendToClients(Nothing, CInt(Val(TextBox3.Text)), CInt(Val(TextBox4.Text)))
    End Sub
End Class
