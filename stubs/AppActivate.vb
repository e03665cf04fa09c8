' Stands in, under Mono only, for Visual Basic's AppActivate(Title), which Mono's runtime fails even
' while a window of that title is open. It looks for the window as Windows does and fails the same
' way when there is none; bringing a window to the front is left to the window manager.
Module AppActivateStandIn
    Sub AppActivate(Title As String)
        If FindWindow(Nothing, Title) = IntPtr.Zero Then
            Throw New ArgumentException("Process '" & Title & "' was not found.")
        End If
    End Sub
End Module
