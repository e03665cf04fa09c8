''' <summary>
''' Declares Win32 messaging functions, holds program-wide public state and opens a link to the
''' window titled "Logger32". The fields are module-level, so any code in the program can read or
''' change them. Many come in pairs, such as lenX with strX or posX with strX, alongside ADIF text
''' fields. connectToLogger32 uses FindWindow and, on success, RegisterWindowMessage and
''' PostMessage. It also switches the main form's timer, which is the only shared state it changes
''' besides its own handles and buffer.
''' </summary>
Module Module1
    ''' <summary>
    ''' PostMessage queues the message and returns at once, without waiting for the target window to
    ''' handle it.
    ''' </summary>
    Declare Function PostMessage Lib "user32" Alias "PostMessageA" _
    (ByVal hwnd As IntPtr, _
    ByVal wmsg As IntPtr, _
    ByVal wParam As IntPtr, _
    ByVal lParam As IntPtr _
    ) As IntPtr

    ''' <summary>
    ''' With the ANSI alias, lParam is marshalled as a pointer to an ANSI copy of the string, which
    ''' suits text messages such as WM_SETTEXT.
    ''' </summary>
    Declare Function SendMessage Lib "user32" Alias "SendMessageA" _
      (ByVal hwnd As IntPtr, _
      ByVal wMsg As IntPtr, _
      ByVal wParam As IntPtr, _
      ByVal lParam As String) As IntPtr

    ''' <summary>
    ''' Passing vbNullString as the class name lets any window class match, so the search depends on
    ''' the exact window title alone.
    ''' </summary>
    Declare Function FindWindow Lib "user32" Alias "FindWindowA" _
    (<MarshalAs(UnmanagedType.LPStr)> ByVal lpClassName As String, _
    <MarshalAs(UnmanagedType.LPStr)> ByVal lpWindowName As String _
    ) As IntPtr

    ''' <summary>
    ''' The same string gives the same message number in every process, so both programs agree on
    ''' the ID without hard-coding it. Zero means the call failed.
    ''' </summary>
    Declare Function RegisterWindowMessage Lib "user32" _
    Alias "RegisterWindowMessageA" _
    (ByVal lpString As String) As IntPtr

    ''' <summary>
    ''' This index is for SetWindowLong when replacing a window procedure. CallWindowProc then
    ''' passes unhandled messages on to the previous procedure.
    ''' </summary>
    Public Const GWL_WNDPROC As Short = (-4)
    ''' <summary>
    ''' &amp;HC is message number 12.
    ''' </summary>
    Public Const WM_SETTEXT As Integer = &HC
    Declare Function CallWindowProc Lib "user32" Alias "CallWindowProcA" _
    (ByVal lpPrevWndFunc As Integer, _
    ByVal hwnd As Integer, _
    ByVal msg As Integer, _
    ByVal wParam As Integer, _
    ByVal lParam As Integer _
    ) As Integer

    Public GhW As IntPtr
    Public L32Msg As IntPtr
    Public L32hWnd As IntPtr

    Public tBuffer As String
    Public Connected As Boolean
    ''' <summary>
    ''' connectToLogger32 uses this value as the timer interval while the Logger32 window is
    ''' missing.
    ''' </summary>
    Public isLogger32There As Short
    Public rejectRetry As Short

    Public Logger32TextBoxhWnd As IntPtr
    Public RadioInUse As String
    Public userName As String
    Public passWord As String

    Public posCall As Integer
    Public lenCall As Integer
    Public strCall As String
    Public posCallUpdate As String
    Public callString As String

    Public strFname As String
    Public posFrom As Integer
    Public posTo As Integer
    Public lenfName As Integer

    Public lenQTH As Integer
    Public strQTH As String
    Public lenState As Integer
    Public strState As String
    Public lenCounty As Integer
    Public strCounty As String
    Public lenCountry As Integer
    Public strCountry As String
    Public lenGrid As Integer
    Public strGrid As String
    Public lenIOTA As Integer
    Public strIOTA As String
    Public lenQSLMgr As Integer
    Public strQSLMgr As String
    Public lenEmail As Integer
    Public strEmail As String
    Public lenWEB As Integer
    Public strWEB As String

    Public strCallADIF As String
    Public strFnameADIF As String
    Public strQTHADIF As String
    Public strStateADIF As String
    Public strCountyADIF As String
    Public strGridADIF As String
    Public strIOTAADIF As String
    Public strQSLMgrADIF As String
    Public sendADIF As String
    Public lenSessionID As Integer
    Public idString As String
    Public lenExpDate As Integer
    Public ExpDateString As String
    Public strArryDate() As String
    Public flagBio As Boolean
    Public strBio As String
    Public lenDXCC As Integer
    Public strDXCC As String
    Public posDXCC As Integer
    Public fileNameDXCC As String
    Public fileNameUSState As String
    Public DXCCTable As String
    Public USStateTable As String
    Public strAppPath As String
    Public strAddr1 As String
    Public strAddr2 As String
    Public strZIP As String
    Public strAddr As String
    Public lenAddr1 As Integer
    Public lenZIP As Integer
    Public flagUpdate As Boolean
    Public posCallLookup As Integer
    Public flagLookup As Boolean
    Public strStateL32 As String

    Public posStateL32 As Integer
    Public strCNTYL32 As String
    Public lenCNTYL32 As Integer
    Public posCNTYL32 As Integer
    Public fileName As String
    Public tempCNTYcfmed As String
    Public tempCNTYnotcfmed As String
    Public totalCfmed As Integer
    Public totalNotCfmed As Integer
    Public strLine As String
    Public posCNTY As Integer
    Public lenCNTY As Integer
    Public strCNTY As String
    Public posQSL As Integer
    Public posEQSL As Integer
    Public tempCNTYworked As String
    Public totalWorked As Integer
    Public flagNew As Boolean
    Public fileNameAlert As String
    Public fileNameAlert2 As String
    Public flagCheck As Boolean
    Public eQSLPath As String
    Public eQSLFile As String
    Public tempString As String
    Public strSplitArray() As String

    Public flagLogin As Boolean
    Public flagCNTY As Boolean
    Public tempStringCNTY As String
    Public userNameHamQTH As String
    Public passWordHamQTH As String
    Public strNew As String
    Public strNotConfirmed As String
    Public strField1 As String
    Public strField2 As String
    Public sendADIFeQSL As String
    Public sendADIFCnty As String
    Public flagNotConfirmed As Boolean
    Public flagSpot As Boolean

    Public Sub connectToLogger32()
        ' FindWindow returns zero when no top-level window has this title.
        L32hWnd = FindWindow(vbNullString, "Logger32")
        With My.Forms.frmMain
            If L32hWnd = 0 Then
                ' The interval is set before the timer is enabled, so the first tick already uses
                ' the new period.
                .Timer.Interval = isLogger32There
                .Timer.Enabled = True
            Else
                ' The timer is turned off before the handshake is posted, so a pending tick does
                ' not start another search while connected.
                .Timer.Enabled = False
                tBuffer = "Logger32 1"
                ' The text registered here must match the text used by Logger32 for its message.
                L32Msg = RegisterWindowMessage("Logger32 1")
                ' The posted message carries 1 as wParam and the handle in GhW as lParam, so
                ' Logger32 can reply to that window.
                PostMessage(L32hWnd, L32Msg, 1, GhW)
            End If
        End With
    End Sub

End Module
