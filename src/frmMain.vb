' Connects to another program's window through registered Windows messages, parses ADIF-style text
' that arrives in RichTextBox1 (whose handle it passes to that program), looks up the station's
' state and county on QRZ XML or HamQTH, and writes the results and a county status back into that
' program's text box. At load, and whenever a logbook is chosen, the logbook ADIF is read twice to
' build line-separated lists of worked, confirmed and unconfirmed counties for three DXCC codes,
' and lookups are checked against these lists. Control runs from WndProc codes and RichTextBox1
' text through Search or SearchHamQTH, the browser DocumentCompleted handlers, ReadData,
' TransferAll and a one-shot Timer4 that calls CheckCNTY. Per-contact state sits in shared fields
' such as strCall, flagLookup, sendADIF and sendADIFeQSL, which allClear resets between contacts.
Imports System.IO

Public Class frmMain
    ''' <summary>
    ''' The press point, in the coordinates of the control that raised MouseDown. MouseMove moves
    ''' the form by the cursor's offset from this point.
    ''' </summary>
    Private mousePoint As Point
    ''' <summary>
    ''' Acts only on messages whose id equals L32Msg, the registered message that Timer_Tick's
    ''' connection attempt settled on. WParam carries a code and LParam its value. Every message,
    ''' handled or not, still reaches MyBase.WndProc at the end.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Select Case m.Msg
            Case L32Msg
                Select Case m.WParam
                    Case 0 'Logger32 is responding to my message 1
                        Label2.Text = Label2.Text & vbCrLf & "Logger32 replied with " & CStr(CInt(m.LParam))
                        ' A reply of 0 counts as a rejection. Timer is re-armed with the short
                        ' rejectRetry interval, and that interval sends Timer_Tick down its chain
                        ' to try the next message name.
                        If m.LParam = 0 Then
                            Connected = False
                            Timer.Interval = rejectRetry
                            Timer.Enabled = True
                        Else
                            Connected = True
                            Label2.BackColor = Color.LightGreen
                            ' Once accepted, RichTextBox1's handle is handed over with code 2 and
                            ' code 3 is posted. Case 3 below stores the text box handle that
                            ' Command1, TransferAll and TransferAll_2 need before they send
                            ' anything.
                            PostMessage(L32hWnd, L32Msg, 2, RichTextBox1.Handle)
                            PostMessage(L32hWnd, L32Msg, 3, 0)
                        End If
                    Case 1
                    Case 3
                        'The LParam of the message will be the handle of the 
                        'Logger32 Text Box
                        Logger32TextBoxhWnd = m.LParam
                    Case 99
                        RadioInUse = "Using Radio " & CStr(CInt(m.LParam))
                    Case 100
                        'Logger32 just told me to assume control of the radio
                    Case 101
                        'Logger32 just told me to release control of the radio
                    Case 102
                        flagSpot = True
                    Case 105
                        Label3.Text = "Received message 105"
                    Case 109
                        ' Starts a lookup for the callsign parsed last from RichTextBox1. The eQSL
                        ' field is built first, so CheckCNTY can append it later. The checked
                        ' lookup service then runs only if flagLookup was set by a matching
                        ' country tag.
                        checkEQSL()
                        If ToolStripMenuItem9.Checked Then
                            If flagLookup Then
                                Search()
                            Else
                                Label4.Text = "not KH6/KL7/W..."
                                Label4.ForeColor = Color.Black
                            End If
                        End If

                        If ToolStripMenuItem10.Checked Then
                            If flagLookup Then
                                SearchHamQTH()
                            Else
                                Label4.Text = "not KH6/KL7/W..."
                                Label4.ForeColor = Color.Black
                            End If
                        End If

                    Case 111
                        ' A county that CheckCNTY marked new is appended, with its line break, to
                        ' the unconfirmed list. The next check of that county then finds it as not
                        ' confirmed rather than new. Clearing flagNew stops a repeated 111 from
                        ' counting it twice. Example: totals of 10 worked, 4 confirmed and 6 not
                        ' confirmed become 11, 4 and 7.
                        If flagNew Then
                            tempCNTYnotcfmed = tempCNTYnotcfmed & tempStringCNTY & vbCrLf
                            totalNotCfmed = totalNotCfmed + 1
                            totalWorked = totalWorked + 1
                            frmSummary.Label4.Text = Str(totalWorked)
                            frmSummary.Label5.Text = Str(totalCfmed)
                            frmSummary.Label6.Text = Str(totalNotCfmed)
                            flagNew = False
                            PlaySound2()
                        End If
                        ' A not-confirmed county only plays the second alert, and only once,
                        ' because the flag is cleared.
                        If flagNotConfirmed Then
                            flagNotConfirmed = False
                            PlaySound2()
                        End If

                    Case 122
                End Select
        End Select
        MyBase.WndProc(m)
    End Sub

    Private Sub Command1_Click(eventSender As Object, eventArgs As EventArgs) Handles Command1.Click
        Dim sendString As String
        sendString = sndText.Text
        ' Sends only when there is text and the code-3 handle is known. AppActivate runs whether
        ' or not anything was sent.
        If Len(sendString) > 0 And Logger32TextBoxhWnd <> 0 Then
            SendMessage(Logger32TextBoxhWnd, WM_SETTEXT, 0, sendString)
        End If
        AppActivate("Logger32")
    End Sub

    Private Sub Command2_Click(eventSender As Object, eventArgs As EventArgs) Handles Command2.Click
        PostMessage(L32hWnd, L32Msg, 25, 1)
        PostMessage(L32hWnd, L32Msg, 26, 1)
        AppActivate("Logger32")
    End Sub

    Private Sub Command3_Click(eventSender As Object, eventArgs As EventArgs) Handles Command3.Click
        PostMessage(L32hWnd, L32Msg, 12, 0)
        AppActivate("Logger32")
    End Sub

    Private Sub Command4_Click(eventSender As Object, eventArgs As EventArgs) Handles Command4.Click
        PostMessage(L32hWnd, L32Msg, 11, 0)
        AppActivate("Logger32")
    End Sub

    Private Sub Command5_Click(eventSender As Object, eventArgs As EventArgs) Handles Command5.Click
        PostMessage(L32hWnd, L32Msg, 25, 0)
        PostMessage(L32hWnd, L32Msg, 26, 0)
        AppActivate("Logger32")
    End Sub

    Private Sub frmMain_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
        ' GhW must be set before any connection attempt, because Timer_Tick posts it as the reply
        ' address. The two intervals let Timer_Tick tell a presence poll (isLogger32There) from a
        ' retry after a rejection (rejectRetry).
        GhW = Me.Handle
        Timer.Enabled = False
        rejectRetry = 200
        isLogger32There = 5000
        connectToLogger32()
        userName = frmSetup.TextBox1.Text
        passWord = frmSetup.TextBox2.Text
        userNameHamQTH = frmSetup.TextBox3.Text
        passWordHamQTH = frmSetup.TextBox4.Text
        strNew = frmSetupMessage.TextBox1.Text
        strNotConfirmed = frmSetupMessage.TextBox2.Text
        ToolStripMenuItem3.Checked = My.Settings.AudioAlert
        fileNameAlert = TextBox3.Text
        fileNameAlert2 = TextBox6.Text
        ToolStripMenuItem8.Checked = My.Settings.autoDownload
        ToolStripMenuItem9.Checked = My.Settings.UseQRZxml
        ToolStripMenuItem10.Checked = My.Settings.UseHamQTHadif
        ToolStripMenuItem12.Checked = My.Settings.AudioAlert2
        ' If both saved choices are checked, both blocks run, and the later HamQTH block decides
        ' the label and which setup boxes are enabled.
        If ToolStripMenuItem9.Checked = True Then
            Label5.Text = "QRZ XML"
            frmSetup.Text = "Setup for QRZ"
            frmSetup.TextBox1.Enabled = True
            frmSetup.TextBox2.Enabled = True
            frmSetup.TextBox3.Enabled = False
            frmSetup.TextBox4.Enabled = False
        End If
        If ToolStripMenuItem10.Checked = True Then
            Label5.Text = "HamQTH ADIF"
            frmSetup.Text = "Setup for HamQTH"
            Label5.BackColor = Color.White
            frmSetup.TextBox1.Enabled = False
            frmSetup.TextBox2.Enabled = False
            frmSetup.TextBox3.Enabled = True
            frmSetup.TextBox4.Enabled = True
        End If
        fileName = TextBox2.Text
        ' Opens the logbook as file number 1, which CreateCNTYtext reads to the end. If this
        ' fails, the rest of Load is skipped, so no lookup login, eQSL file path or download timer
        ' is set up.
        Try
            FileOpen(1, fileName, OpenMode.Input)
        Catch ex As Exception
            MsgBox("Logbook ADIF not found. Open correct Logbook ADIF.")
            Exit Sub
        End Try

        CreateCNTYtext()
        If ToolStripMenuItem9.Checked = True Then
            ' QRZcheck only opens the setup form when a credential is empty. LogIn runs
            ' regardless, and its reply supplies the session key that Search needs.
            QRZcheck()
            LogIn()
        End If
        If ToolStripMenuItem10.Checked = True Then
            HamQTHCheck()
        End If
        eQSLFileCheck()
        If ToolStripMenuItem8.Checked = True Then
            Label4.Text = "Downloading eQSL user list"
            Label4.ForeColor = Color.Black
            ' Timer5 defers the download to its first tick, after Load has returned, and then
            ' switches itself off.
            Timer5.Enabled = True
        End If
        flagLookup = False
        flagSpot = False
    End Sub

    Private Sub QRZcheck()
        userName = frmSetup.TextBox1.Text
        passWord = frmSetup.TextBox2.Text
        If userName = "" Or passWord = "" Then
            Label4.Text = "Setup Username/Password"
            Label4.ForeColor = Color.Red
            frmSetup.Show()
        Else
        End If
    End Sub

    Sub LogIn()
        ' The reply arrives in WebBrowser1_DocumentCompleted, whose last branch reads the session
        ' key into idString.
        WebBrowser1.Navigate(My.Settings.QRZxmlAddress & "?username=" & userName & ";password=" & passWord)

    End Sub

    Private Sub frmMain_FormClosed(eventSender As Object, eventArgs As FormClosedEventArgs) Handles MyBase.FormClosed
        If Connected Then
            ' SendMessage waits until the other window has handled code 4. It is sent only if the
            ' handshake succeeded.
            SendMessage(L32hWnd, L32Msg, 4, 0)
        End If
        My.Settings.AudioAlert = ToolStripMenuItem3.Checked
        My.Settings.autoDownload = ToolStripMenuItem8.Checked
        My.Settings.UseQRZxml = ToolStripMenuItem9.Checked
        My.Settings.UseHamQTHadif = ToolStripMenuItem10.Checked
        My.Settings.AudioAlert2 = ToolStripMenuItem12.Checked
        My.Settings.newMessage = frmSetupMessage.TextBox1.Text
        My.Settings.notConfirmedMessage = frmSetupMessage.TextBox2.Text
        frmSetup.Close()
        frmLookup.Close()
        frmSummary.Close()
        frmSetupMessage.Close()
    End Sub

    Private Sub TextBox_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles TextBox.TextChanged
        If TextBox.Text <> "" Then TextBox.SelectionStart = Len(TextBox.Text)
    End Sub

    Private Sub Timer_Tick(eventSender As Object, eventArgs As EventArgs) Handles Timer.Tick
        ' Timer has two roles, told apart by its Interval. At isLogger32There it polls for the
        ' window by title; when the window is found, it registers the first message name and posts
        ' code 1 with this form's handle. At any other interval it steps to the next of five
        ' names. The current name is found by comparing L32Msg with RegisterWindowMessage of each
        ' name, which returns the same id for the same string.
        If (Timer.Interval = isLogger32There) Then
            L32hWnd = FindWindow(vbNullString, "Logger32")
            If (L32hWnd = 0) Then
                ' Timer stays enabled, so the search repeats on the next tick.
                Exit Sub
            End If
            Timer.Enabled = False
            L32Msg = RegisterWindowMessage("Logger32 1")
            tBuffer = "Logger32 1"
            PostMessage(L32hWnd, L32Msg, 1, GhW)
        ElseIf (L32Msg = RegisterWindowMessage("Logger32 1")) Then
            tBuffer = "Logger32 2"
            L32Msg = RegisterWindowMessage("Logger32 2")
            PostMessage(L32hWnd, L32Msg, 1, GhW)

        ElseIf (L32Msg = RegisterWindowMessage("Logger32 2")) Then
            tBuffer = "Logger32 3"
            L32Msg = RegisterWindowMessage("Logger32 3")
            PostMessage(L32hWnd, L32Msg, 1, GhW)

        ElseIf (L32Msg = RegisterWindowMessage("Logger32 3")) Then
            tBuffer = "Logger32 4"
            L32Msg = RegisterWindowMessage("Logger32 4")
            PostMessage(L32hWnd, L32Msg, 1, GhW)

        ElseIf (L32Msg = RegisterWindowMessage("Logger32 4")) Then
            tBuffer = "Logger32 5"
            L32Msg = RegisterWindowMessage("Logger32 5")
            PostMessage(L32hWnd, L32Msg, 1, GhW)

        ElseIf (L32Msg = RegisterWindowMessage("Logger32 5")) Then
            Timer.Enabled = False
            MsgBox("Unable to connect to Logger32.  I tried 5 different registered messages and all were rejected", , "Too busy")
        End If
        ' Every tick that gets past the window search ends with Timer off, so another attempt
        ' happens only when WndProc re-arms it after a rejection.
        Timer.Enabled = False
    End Sub

    Private Sub RichTextBox1_TextChanged(sender As Object, e As EventArgs) Handles RichTextBox1.TextChanged

        ' Parses RichTextBox1's text as one contact's fields and stores the callsign, state and
        ' county in shared fields that the lookup and CheckCNTY read later. Timer2 calls this
        ' method directly to parse the same text again.
        If RichTextBox1.Text <> "" Then
            RichTextBox1.SelectionStart = Len(RichTextBox1.Text)
            ' A lone <EOR> ends the current contact: its state is cleared and the lookup window
            ' hidden.
            If RichTextBox1.Text = "<EOR>" Then
                Label4.Text = "waiting for lookup"
                Label4.ForeColor = Color.Black
                allClear()
                frmLookup.Hide()

                Exit Sub
            Else

                'examples               <APP_RADIO_MODE:2>CW
                If InStr(RichTextBox1.Text, "<APP_RADIO_MODE:", CompareMethod.Binary) Then
                    Exit Sub
                End If

                'examples               <bCALL:6>XX8XXX
                'examples                <CALL:6>XX8XXX
                posCall = InStr(RichTextBox1.Text, "<CALL:", CompareMethod.Binary)
                If posCall <> 0 Then
                    ' The callsign tag is read at fixed positions, so it must begin the text;
                    ' posCall serves only as a found test. Example: in "<CALL:6>XX8XXX" the ">" is
                    ' at 8, so the length 6 comes from position 7 and the callsign from 9.
                    ' "<CALL:10>" has a two-digit length at 7 and 8, and the value starts at 10.
                    If Mid(RichTextBox1.Text, 8, 1) = ">" Then
                        lenCall = Val(Mid(RichTextBox1.Text, 7, 1))
                        posCall = 9
                        strCall = Mid(RichTextBox1.Text, posCall, lenCall)
                    Else
                        lenCall = Val(Mid(RichTextBox1.Text, 7, 2))
                        posCall = 10
                        strCall = Mid(RichTextBox1.Text, posCall, lenCall)
                    End If
                Else
                    Exit Sub
                End If
                '<APP_COUNTRY:3>USA
                '<APP_COUNTRY:16>Hawaiian Islands
                '<APP_COUNTRY:6>Alaska

                If InStr(RichTextBox1.Text, "<APP_COUNTRY:3>USA", CompareMethod.Binary) Then
                    flagLookup = True

                ElseIf InStr(RichTextBox1.Text, "<APP_COUNTRY:16>Hawaiian Islands", CompareMethod.Binary) Then
                    flagLookup = True
                ElseIf InStr(RichTextBox1.Text, "<APP_COUNTRY:6>Alaska", CompareMethod.Binary) Then
                    flagLookup = True
                Else
                    allClear()
                    frmLookup.Hide()
                    Exit Sub
                End If

                ' Offsets skip the tag text. "<STATE:2>" is 9 characters, so the state starts at
                ' +9. "<APP_CNTY:" is 10 characters, so the length digit is at +10 and the value
                ' at +12, or at +13 for a two-digit length. Example: "<STATE:2>IL" and
                ' "<APP_CNTY:4>Cook" give "IL,Cook".
                posStateL32 = InStr(RichTextBox1.Text, "<STATE:2>", CompareMethod.Binary)

                posCNTYL32 = InStr(RichTextBox1.Text, "<APP_CNTY:", CompareMethod.Binary)
                If posStateL32 <> 0 And posCNTYL32 <> 0 Then
                    strStateL32 = Mid(RichTextBox1.Text, posStateL32 + 9, 2)
                    If Mid(RichTextBox1.Text, posCNTYL32 + 11, 1) = ">" Then
                        lenCNTYL32 = Val(Mid(RichTextBox1.Text, posCNTYL32 + 10, 1))
                        strCNTYL32 = Mid(RichTextBox1.Text, posCNTYL32 + 12, lenCNTYL32)
                    Else
                        lenCNTYL32 = Val(Mid(RichTextBox1.Text, posCNTYL32 + 10, 2))
                        strCNTYL32 = Mid(RichTextBox1.Text, posCNTYL32 + 13, lenCNTYL32)
                    End If
                    tempStringCNTY = strStateL32 & "," & strCNTYL32
                ElseIf posCNTYL32 = 0 Then
                    tempStringCNTY = "not valid county"
                End If

            End If
        End If
    End Sub
    ''' <summary>
    ''' Classifies tempStringCNTY as confirmed, not confirmed or new, then sends the matching
    ''' message field together with the eQSL field. If there is no state, it returns before the
    ''' flags are cleared, so both keep their values.
    ''' </summary>
    Private Sub CheckCNTY()
        frmLookup.Label6.Text = tempStringCNTY
        frmLookup.Label6.Width = frmLookup.Width
        If strStateL32 = "" Then
            Exit Sub
        End If
        flagNew = False
        flagNotConfirmed = False
        ' The trailing line break matches whole list entries, so "IL,Cook" does not match inside
        ' "IL,Cooke".
        If InStr(tempCNTYcfmed, tempStringCNTY & vbCrLf, CompareMethod.Binary) Then
            frmLookup.Label6.Text = "confirmed"
            frmLookup.Label6.ForeColor = Color.Black
        ElseIf InStr(tempCNTYnotcfmed, tempStringCNTY & vbCrLf, CompareMethod.Binary) Then
            frmLookup.Label6.Text = "not confirmed"
            frmLookup.Label6.ForeColor = Color.Red
            If ToolStripMenuItem3.Checked Then PlaySound()
            flagNotConfirmed = True
            ' The radio buttons choose which ADIF field carries the message, with the message's
            ' character count as the field length. If none is checked, sendADIFCnty keeps its
            ' previous value.
            If frmSetupMessage.RadioButton1.Checked = True Then
                sendADIFCnty = "<QSLMSG:" & Str(Len(strNotConfirmed)) & ">" & strNotConfirmed
            ElseIf frmSetupMessage.RadioButton2.Checked = True Then
                sendADIFCnty = "<USER_1:" & Str(Len(strNotConfirmed)) & ">" & strNotConfirmed
            ElseIf frmSetupMessage.RadioButton3.Checked = True Then
                sendADIFCnty = "<USER_2:" & Str(Len(strNotConfirmed)) & ">" & strNotConfirmed
            End If
            sendADIF = sendADIFCnty & sendADIFeQSL
            ' TransferAll_2 does not re-arm Timer4. CheckCNTY itself runs from Timer4, so
            ' TransferAll would schedule it again.
            TransferAll_2()
        Else
            flagNew = True
            frmLookup.Label6.Text = "new county !!!"
            frmLookup.Label6.ForeColor = Color.Red
            If ToolStripMenuItem3.Checked Then PlaySound()
            If frmSetupMessage.RadioButton1.Checked = True Then
                sendADIFCnty = "<QSLMSG:" & Str(Len(strNew)) & ">" & strNew
            ElseIf frmSetupMessage.RadioButton2.Checked = True Then
                sendADIFCnty = "<USER_1:" & Str(Len(strNew)) & ">" & strNew
            ElseIf frmSetupMessage.RadioButton3.Checked = True Then
                sendADIFCnty = "<USER_2:" & Str(Len(strNew)) & ">" & strNew
            End If
            sendADIF = sendADIFCnty & sendADIFeQSL
            TransferAll_2()
        End If
        frmLookup.Label6.Width = frmLookup.Width
    End Sub
    ''' <summary>
    ''' Resets every per-contact field and the lookup labels. It runs on &lt;EOR&gt;, on a
    ''' non-matching country and before Timer2 repeats a search, so no earlier contact's values
    ''' reach the next transfer.
    ''' </summary>
    Sub allClear()
        With frmLookup
            .Label1.Text = ""
            .Label6.Text = ""
            .Label18.Text = ""
            .Label6.ForeColor = Color.Black
        End With
        strState = ""
        strCounty = ""
        strDXCC = ""
        strStateL32 = ""
        strCNTYL32 = ""
        tempStringCNTY = ""
        sendADIFCnty = ""
        sendADIFeQSL = ""
        sendADIF = ""
        flagLookup = False
        flagNew = False
        flagNotConfirmed = False
    End Sub

    Private Sub Search()
        Label4.Text = "Searching " & strCall
        callString = "callsign=" & strCall
        TextBox1.Text = ""
        WebBrowser1.Navigate(My.Settings.QRZxmlAddress & "current/?s=" & idString & ";" & callString)
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        ' Branches are tested in order, so an error text wins over a <Callsign> tag. Any reply
        ' that matches none of them, such as the login reply, is read as a session reply in the
        ' last branch.
        TextBox1.Text = WebBrowser1.Document.Body.InnerText
        If InStr(TextBox1.Text, "<Error>Session Timeout</Error>", CompareMethod.Binary) Then
            Label4.Text = "Sessiont timeout !"
            Label4.ForeColor = Color.Red
            Label5.BackColor = Color.Brown
            userName = frmSetup.TextBox1.Text
            passWord = frmSetup.TextBox2.Text
            ' After a timeout, this logs in again and starts Timer1. Timer1 later posts code 29
            ' and starts Timer2, which repeats the search for the same callsign.
            LogIn()
            Timer1.Enabled = True
        ElseIf InStr(TextBox1.Text, "<Error>Username/password incorrect</Error>", CompareMethod.Binary) Then
            Label4.Text = " Username/password incorrect"
            Label4.ForeColor = Color.Red
            Label5.BackColor = Color.Brown
            frmSetup.Show()
        ElseIf InStr(TextBox1.Text, "<Error>Not found", CompareMethod.Binary) Then
            Label4.Text = strCall & " not found"
            Label4.ForeColor = Color.Black
        ElseIf InStr(TextBox1.Text, "<Callsign>", CompareMethod.Binary) Then
            ReadData()
            Label4.Text = strCall & " found"
            Label4.ForeColor = Color.Black
            frmLookup.Show()
        Else ' this add to the above to extract the session ID and expiration date of session
            ' "<Key>" is 5 characters, so the key starts 5 past the tag and runs up to "</Key>".
            ' "<SubExp>" is 8 characters and is handled the same way.
            posFrom = InStr(TextBox1.Text, "<Key>", CompareMethod.Binary)
            posFrom = posFrom + 5
            posTo = InStr(TextBox1.Text, "</Key>", CompareMethod.Binary)
            lenSessionID = posTo - posFrom
            idString = Mid(TextBox1.Text, posFrom, lenSessionID)
            posFrom = InStr(TextBox1.Text, "<SubExp>", CompareMethod.Binary)
            posFrom = posFrom + 8
            posTo = InStr(TextBox1.Text, "</SubExp>", CompareMethod.Binary)
            lenExpDate = posTo - posFrom
            ExpDateString = Mid(TextBox1.Text, posFrom, lenExpDate)
            strArryDate = Split(ExpDateString, " ")
            ' A SubExp of five words or more gives month, day and year. A shorter one, such as
            ' "non-subscriber" for an account without a subscription, is shown as it is.
            If UBound(strArryDate) >= 4 Then ExpDateString = strArryDate(1) & " " & strArryDate(2) & " " & strArryDate(4)
            Label5.BackColor = Color.LightGreen
            ToolStripMenuItem1.Text = "Exp Date for QRZ XML: " & ExpDateString
        End If
    End Sub

    Private Sub ReadData()
        ' Takes exactly two characters after "<state>" (7 characters) and upper-cases them.
        If InStr(TextBox1.Text, "<state>", CompareMethod.Binary) Then
            posFrom = InStr(TextBox1.Text, "<state>", CompareMethod.Binary)
            lenState = 2
            strState = Mid(TextBox1.Text, posFrom + 7, lenState)
            strState = UCase(strState)

        Else
            strState = ""
        End If

        If InStr(TextBox1.Text, "<county>", CompareMethod.Binary) Then
            posFrom = InStr(TextBox1.Text, "<county>", CompareMethod.Binary)
            posTo = InStr(TextBox1.Text, "</county>", CompareMethod.Binary)
            ' Example: if "<county>Cook</county>" starts at 1, "</county>" is found at 13, so the
            ' length is 13 - 1 - 8 = 4 and the value "Cook" starts at 9.
            lenCounty = posTo - posFrom - 8
            strCounty = Mid(TextBox1.Text, posFrom + 8, lenCounty)
        Else
            strCounty = ""
        End If
        ' A STATE/CNTY field set is sent only when both parts are found. TransferAll then arms
        ' Timer4, whose tick runs CheckCNTY; otherwise no county check follows this lookup.
        If strState = "" Or strCounty = "" Then
            frmLookup.Label1.Text = "State and/or County not found"
            frmLookup.Width = frmLookup.Label1.Width + 5
        Else
            frmLookup.Label1.Text = "State: " & strState & ", CNTY: " & strCounty
            sendADIF = "<STATE:" & Str(Len(strState)) & ">" & strState & "<CNTY:" & Str(Len(strCounty)) & ">" & strCounty
            frmLookup.Width = frmLookup.Label1.Width + 5
            TransferAll()
        End If
    End Sub

    Private Sub SetupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetupToolStripMenuItem.Click
        frmSetup.Show()
    End Sub
    Private Sub Label6_Click(sender As Object, e As EventArgs) Handles Label6.Click
        Me.Close()
    End Sub

    Private Sub Label5_MouseDown(sender As Object, e As MouseEventArgs) Handles Label5.MouseDown, MyBase.MouseDown
        ' Get the initial location of the mouse.
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            mousePoint = New Point(e.X, e.Y)
        End If

    End Sub

    Private Sub Label5_MouseMove(sender As Object, e As MouseEventArgs) Handles Label5.MouseMove, MyBase.MouseMove
        ' If the mouse if down then move the form to the new location.
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then

            ' Adding the cursor's offset from the press point keeps that point under the cursor
            ' while the left button is held.
            Me.Left += (e.X - mousePoint.X)
            Me.Top += (e.Y - mousePoint.Y)

        End If
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' One-shot: posts code 29, then hands over to Timer2.
        PostMessage(L32hWnd, L32Msg, 29, 0)
        Timer1.Enabled = False
        Timer2.Enabled = True
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Enabled = False
        ' Skipped when no callsign has been parsed yet. allClear runs first so that the repeated
        ' search starts from empty state. The contact and its eQSL field are then read again, as for
        ' message 109, because CheckCNTY needs them after the search.
        If strCall <> "" Then
            allClear()
            RichTextBox1_TextChanged(RichTextBox1, EventArgs.Empty)
            checkEQSL()
            Search()
        End If
    End Sub

    Sub TransferAll()
        ' Clears sendADIF so the same text is not sent twice, and arms Timer4 so that CheckCNTY
        ' follows the state and county transfer.
        If Len(sendADIF) > 0 And Logger32TextBoxhWnd <> 0 Then
            SendMessage(Logger32TextBoxhWnd, WM_SETTEXT, 0, sendADIF)
            sendADIF = ""
            Timer4.Enabled = True
        End If
    End Sub
    Sub TransferAll_2()
        If Len(sendADIF) > 0 And Logger32TextBoxhWnd <> 0 Then
            SendMessage(Logger32TextBoxhWnd, WM_SETTEXT, 0, sendADIF)
            sendADIF = ""
        End If
    End Sub
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub AlwaysShowLookupWindowToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        PostMessage(L32hWnd, L32Msg, 122, 0)
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        ' One-shot: posts code 120 and switches itself off.
        PostMessage(L32hWnd, L32Msg, 120, 0)
        Timer3.Enabled = False
    End Sub

    Private Sub ToolStripMenuItem2_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        OpenFileDialog1.Filter = "adi file(*.adi)|*.adi"
        ' Whether the dialog is confirmed or cancelled, the current fileName is opened again and
        ' the county lists are rebuilt from it.
        OpenFileDialog1.FileName = fileName
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            fileName = OpenFileDialog1.FileName
            TextBox2.Text = fileName
        End If

        Try
            FileOpen(1, fileName, OpenMode.Input)
        Catch ex As Exception
            MsgBox("Logbook ADIF not found. Open correct Logbook ADIF.")
            Exit Sub
        End Try
        CreateCNTYtext()

    End Sub

    ''' <summary>
    ''' Needs file number 1 to be already open. Each list is a run of entries, each ending in a line
    ''' break, and each total counts its own list's entries. Two passes are needed because a county
    ''' counts as confirmed if any line confirms it, and that line may come after an unconfirmed
    ''' one. Only the second pass, with tempCNTYcfmed complete, can tell which counties have no
    ''' confirmation.
    ''' </summary>
    Private Sub CreateCNTYtext()
        tempCNTYcfmed = ""
        tempCNTYnotcfmed = ""
        tempCNTYworked = ""
        totalCfmed = 0
        totalNotCfmed = 0
        totalWorked = 0

        While Not EOF(1)
            strLine = ""
            strLine = LineInput(1)

            ' The DXCC length is read as one digit and the code is padded to three digits.
            ' "<DXCC:1>6" gives "006" and "<DXCC:2>10" gives "010"; a code of "0" stays "0".
            posDXCC = InStr(strLine, "<DXCC:", CompareMethod.Binary)
            lenDXCC = Val(Mid(strLine, posDXCC + 6, 1))
            strDXCC = Mid(strLine, posDXCC + 8, lenDXCC)
            If lenDXCC = 1 And strDXCC <> "0" Then
                strDXCC = "00" & strDXCC
            ElseIf lenDXCC = 2 Then
                strDXCC = "0" & strDXCC
            End If
            If strDXCC = "291" Or strDXCC = "110" Or strDXCC = "006" Then

                ' "<CNTY:" is 6 characters, so the length digit is at +6. A ">" at +7 means a
                ' one-digit length and a value at +8; otherwise the length has two digits and the
                ' value starts at +9. Example: "<CNTY:7>IL,Cook" gives "IL,Cook".
                posCNTY = InStr(strLine, "<CNTY:", CompareMethod.Binary)
                If Mid(strLine, posCNTY + 7, 1) = ">" Then
                    lenCNTY = Val(Mid(strLine, posCNTY + 6, 1))
                    strCNTY = Mid(strLine, posCNTY + 8, lenCNTY)
                Else
                    lenCNTY = Val(Mid(strLine, posCNTY + 6, 2))
                    strCNTY = Mid(strLine, posCNTY + 9, lenCNTY)
                End If
                strCNTY = strCNTY & vbCrLf
                posQSL = InStr(strLine, "<QSL_RCVD:1>Y", CompareMethod.Binary)
                posEQSL = InStr(strLine, "<EQSL_QSL_RCVD:1>Y", CompareMethod.Binary)

                ' A county is counted as worked once, however many lines carry it.
                If InStr(tempCNTYworked, strCNTY, CompareMethod.Binary) = 0 Then
                    tempCNTYworked = tempCNTYworked & strCNTY
                    totalWorked = totalWorked + 1
                End If

                ' Either a paper QSL or an eQSL marked received confirms the county.
                If posQSL <> 0 Or posEQSL <> 0 Then
                    If InStr(tempCNTYcfmed, strCNTY, CompareMethod.Binary) = 0 Then
                        tempCNTYcfmed = tempCNTYcfmed & strCNTY
                        totalCfmed = totalCfmed + 1
                    End If
                End If
            End If

        End While
        ' FileClose with no argument closes every file opened by FileOpen. File 1 is then reopened
        ' so the second pass reads from the start.
        FileClose()
        FileOpen(1, fileName, OpenMode.Input)
        While Not EOF(1)
            strLine = ""
            strLine = LineInput(1)

            posDXCC = InStr(strLine, "<DXCC:", CompareMethod.Binary)
            lenDXCC = Val(Mid(strLine, posDXCC + 6, 1))
            strDXCC = Mid(strLine, posDXCC + 8, lenDXCC)
            If lenDXCC = 1 And strDXCC <> "0" Then
                strDXCC = "00" & strDXCC
            ElseIf lenDXCC = 2 Then
                strDXCC = "0" & strDXCC
            End If
            If strDXCC = "291" Or strDXCC = "110" Or strDXCC = "006" Then

                posCNTY = InStr(strLine, "<CNTY:", CompareMethod.Binary)
                If Mid(strLine, posCNTY + 7, 1) = ">" Then
                    lenCNTY = Val(Mid(strLine, posCNTY + 6, 1))
                    strCNTY = Mid(strLine, posCNTY + 8, lenCNTY)
                Else
                    lenCNTY = Val(Mid(strLine, posCNTY + 6, 2))
                    strCNTY = Mid(strLine, posCNTY + 9, lenCNTY)
                End If
                strCNTY = strCNTY & vbCrLf
                ' A county enters the unconfirmed list only when no line confirmed it, and only
                ' once.
                If InStr(tempCNTYcfmed, strCNTY, CompareMethod.Binary) = 0 Then
                    If InStr(tempCNTYnotcfmed, strCNTY, CompareMethod.Binary) = 0 Then
                        tempCNTYnotcfmed = tempCNTYnotcfmed & strCNTY
                        totalNotCfmed = totalNotCfmed + 1
                    End If
                End If
            End If

        End While
        FileClose()
        Label4.Text = "Check file created"
        Label4.ForeColor = Color.Black
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click

        Close()
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        OpenFileDialog2.Filter = "wav file(*.wav)|*.wav"
        OpenFileDialog2.FileName = fileNameAlert
        If OpenFileDialog2.ShowDialog() = Windows.Forms.DialogResult.OK Then
            fileNameAlert = OpenFileDialog2.FileName
            TextBox3.Text = fileNameAlert
        End If
    End Sub

    Private Sub PlaySound()
        ' Nothing plays when no alert file is chosen or menu item 3 is off. Audio.Play returns
        ' without waiting for the sound to end.
        If fileNameAlert = "" Then Exit Sub
        If ToolStripMenuItem3.Checked = True Then
            My.Computer.Audio.Play(fileNameAlert)
        End If
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        If fileNameAlert = "" Then Exit Sub
        My.Computer.Audio.Play(fileNameAlert)
    End Sub

    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        ' Timer4 gives a one-shot delay between sending the state and county and checking the
        ' county.
        CheckCNTY()
        Timer4.Enabled = False
    End Sub

    Private Sub ToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem7.Click

        Label4.Text = "Downloading eQSL user list"
        Label4.ForeColor = Color.Black
        ' Sets eQSLFile before downloading, so the list can be fetched even when Load never
        ' reached eQSLFileCheck.
        eQSLPath = My.Application.Info.DirectoryPath
        eQSLFile = eQSLPath & "\AGmemberlistdated.txt"

        Download()

    End Sub
    Private Sub Download()
        Using client As New System.Net.WebClient()
            ' DownloadData is synchronous and blocks the form until it finishes. The list then
            ' replaces any existing file of that name, which a failed download leaves as it was.
            Try
                File.WriteAllBytes(eQSLFile, client.DownloadData(My.Settings.eQSLAddress & "AGMemberListDated.txt"))
            Catch ex As System.Net.WebException
                Label4.Text = "eQSL user list download failed"
                Label4.ForeColor = Color.Red
                Exit Sub
            End Try
        End Using
        Label4.Text = "eQSL user list downloaded"
        Label4.ForeColor = Color.Black
    End Sub


    Private Sub eQSLFileCheck()

        ' Sets eQSLFile. While it is empty, checkEQSL only reports the file as missing.
        eQSLPath = My.Application.Info.DirectoryPath
        eQSLFile = eQSLPath & "\AGmemberlistdated.txt"
        If File.Exists(eQSLFile) = False Then
            MsgBox("AGMemberListDated.txt not found")
        Else
        End If


    End Sub


    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        Timer5.Enabled = False
        eQSLPath = My.Application.Info.DirectoryPath
        eQSLFile = eQSLPath & "\AGmemberlistdated.txt"
        If File.Exists(eQSLFile) = False Then
            MsgBox("AGMemberListDated.txt not found" & vbCrLf & "Download AGMemberListDated.txt then reopen CheckCNTY")
        Else
            ' The download only runs when the file already exists. Timer5 fires once, so a missing
            ' file is reported once instead of in a new message box every second.
            Download()
        End If
    End Sub

    Private Sub Timer6_Tick(sender As Object, e As EventArgs) Handles Timer6.Tick
        ' One-shot: builds the eQSL field for the current callsign.
        Timer6.Enabled = False
        checkEQSL()
    End Sub

    Private Sub checkEQSL()
        Dim flagEQSL As Boolean
        If eQSLFile = "" OrElse Not File.Exists(eQSLFile) Then
            Label4.Text = "eQSL file not found"
            Label4.ForeColor = Color.Red
            Exit Sub
        End If
        tempString = ""
        strLine = ""
        Using reader As StreamReader = New StreamReader(eQSLFile, System.Text.Encoding.Default)
            ' Scans the list for the first line whose first comma-separated field equals strCall,
            ' compared case-sensitively, and keeps that line's second field.
            Do While reader.Peek() > -1
                strLine = reader.ReadLine
                strSplitArray = Split(strLine, ",")
                If strSplitArray(0) = strCall Then
                    tempString = strSplitArray(1)
                    flagEQSL = True
                    Exit Do
                End If
            Loop
            If flagEQSL = False Then

                Label4.Text = "not eQSL user"
                Label4.ForeColor = Color.Black
            End If
            reader.Close()
        End Using
        ' The declared length 16 covers "eQSL " (5 characters) plus an 11-character second field;
        ' "not eQSL user" is 13 characters. If neither radio button is checked, sendADIFeQSL keeps
        ' its previous value.
        If flagEQSL = True Then

            If frmSetupMessage.RadioButton4.Checked = True Then
                sendADIFeQSL = "<COMMENT:16>eQSL " & tempString
            ElseIf frmSetupMessage.RadioButton5.Checked = True Then
                sendADIFeQSL = "<USER_3:16>eQSL " & tempString
            End If

        Else
            If frmSetupMessage.RadioButton4.Checked = True Then
                sendADIFeQSL = "<COMMENT:13>not eQSL user"
            ElseIf frmSetupMessage.RadioButton5.Checked = True Then
                sendADIFeQSL = "<USER_3:13>not eQSL user"
            End If

        End If

    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        ' Shows the totals that CreateCNTYtext counted, plus any increments made by code 111 since
        ' then.
        frmSummary.Label4.Text = Str(totalWorked)
        frmSummary.Label5.Text = Str(totalCfmed)
        frmSummary.Label6.Text = Str(totalNotCfmed)
        frmSummary.Show()
    End Sub

    Private Sub ToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem9.Click
        ' Reads this item's state after the click and sets the other item to the opposite, so each
        ' click switches the lookup service. Setting Checked in code raises no Click, so the two
        ' handlers never call each other. Choosing QRZ XML also checks the credentials and logs
        ' in.
        If ToolStripMenuItem9.Checked = True Then
            Label5.Text = "QRZ XML"
            frmSetup.Text = "Setup for QRZ"
            frmSetup.TextBox1.Enabled = True
            frmSetup.TextBox2.Enabled = True
            frmSetup.TextBox3.Enabled = False
            frmSetup.TextBox4.Enabled = False
            QRZcheck()
            LogIn()
            ToolStripMenuItem10.Checked = False
        Else
            ToolStripMenuItem10.Checked = True
            Label5.Text = "HamQTH ADIF"
            Label5.BackColor = Color.White
            frmSetup.Text = "Setup for HamQTH"
            frmSetup.TextBox1.Enabled = False
            frmSetup.TextBox2.Enabled = False
            frmSetup.TextBox3.Enabled = True
            frmSetup.TextBox4.Enabled = True
        End If
    End Sub
    Private Sub ToolStripMenuItem10_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem10.Click
        ' Mirrors ToolStripMenuItem9_Click. HamQTH needs no login step, since its credentials go
        ' with each query.
        If ToolStripMenuItem10.Checked Then
            Label5.Text = "HamQTH ADIF"
            Label5.BackColor = Color.White
            frmSetup.Text = "Setup for HamQTH"
            frmSetup.TextBox1.Enabled = False
            frmSetup.TextBox2.Enabled = False
            frmSetup.TextBox3.Enabled = True
            frmSetup.TextBox4.Enabled = True
            ToolStripMenuItem9.Checked = False
        Else
            ToolStripMenuItem9.Checked = True
            Label5.Text = "QRZ XML"
            frmSetup.Text = "Setup for QRZ"
            frmSetup.TextBox1.Enabled = True
            frmSetup.TextBox2.Enabled = True
            frmSetup.TextBox3.Enabled = False
            frmSetup.TextBox4.Enabled = False
            QRZcheck()
            LogIn()
        End If
    End Sub
    Private Sub HamQTHCheck()
        userNameHamQTH = frmSetup.TextBox3.Text
        passWordHamQTH = frmSetup.TextBox4.Text
        If userNameHamQTH = "" Or passWordHamQTH = "" Then
            Label4.Text = "Setup Username/Password"
            Label4.ForeColor = Color.Red
            frmSetup.Show()
        Else
        End If
    End Sub
    Private Sub SearchHamQTH()

        Label4.Text = "Searching " & strCall
        callString = "callsign=" & strCall
        TextBox5.Text = ""
        ' The credentials and the callsign go with every query. The reply is handled in
        ' WebBrowser2_DocumentCompleted.
        WebBrowser2.Navigate(My.Settings.HamQTHAddress & "adif.php?u=" & userNameHamQTH & "&p=" & passWordHamQTH & "&" & callString)


    End Sub

    Private Sub WebBrowser2_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser2.DocumentCompleted
        ' Any reply that matches neither error text counts as found and is parsed for ADIF fields.
        TextBox5.Text = WebBrowser2.Document.Body.InnerHtml
        If InStr(TextBox5.Text, "Wrong user name or password", CompareMethod.Binary) Then
            Label4.Text = "Username or Password error"
            Label4.ForeColor = Color.Red
            frmSetup.Show()
        ElseIf InStr(TextBox5.Text, "Callsign not found", CompareMethod.Binary) Then
            Label4.Text = strCall & " not found"
        Else
            Label4.Text = strCall & "  found"
            ReadDataHamQTH()
            frmLookup.Show()
        End If
    End Sub
    Private Sub ReadDataHamQTH()
        ' "<STATE:2>" is 9 characters, so the two-letter state starts at +9. The CNTY field uses
        ' the same offsets as in CreateCNTYtext.
        If InStr(TextBox5.Text, "<STATE:2>", CompareMethod.Binary) Then
            posFrom = InStr(TextBox5.Text, "<STATE:2>", CompareMethod.Binary)
            lenState = 2
            strState = Mid(TextBox5.Text, posFrom + 9, lenState)
        Else
            strState = ""
        End If

        If InStr(TextBox5.Text, "<CNTY:", CompareMethod.Binary) Then
            posFrom = InStr(TextBox5.Text, "<CNTY:", CompareMethod.Binary)
            If Mid(TextBox5.Text, posFrom + 7, 1) = ">" Then
                lenCounty = Val(Mid(TextBox5.Text, posFrom + 6, 1))
                strCounty = Mid(TextBox5.Text, posFrom + 8, lenCounty)
            Else
                lenCounty = Val(Mid(TextBox5.Text, posFrom + 6, 2))
                strCounty = Mid(TextBox5.Text, posFrom + 9, lenCounty)
            End If

        Else
            strCounty = ""
        End If
        ' The field set is sent even when the state or county is empty, with a length of 0.
        ' TransferAll then arms Timer4 for CheckCNTY.
        frmLookup.Label1.Text = strState & "," & strCounty
        sendADIF = "<STATE:" & Str(Len(strState)) & ">" & strState & "<CNTY:" & Str(Len(strCounty)) & ">" & strCounty
        TransferAll()
    End Sub

    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged

    End Sub

    Private Sub ToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem11.Click
        frmSetupMessage.Show()
    End Sub

    Private Sub ToolStripMenuItem13_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem13.Click
        OpenFileDialog3.Filter = "wav file(*.wav)|*.wav"
        OpenFileDialog3.FileName = fileNameAlert2
        If OpenFileDialog3.ShowDialog() = Windows.Forms.DialogResult.OK Then
            fileNameAlert2 = OpenFileDialog3.FileName
            TextBox6.Text = fileNameAlert2
        End If
    End Sub

    Private Sub PlaySound2()
        ' The second alert, gated by menu item 12. WndProc plays it on code 111 for new or
        ' not-confirmed counties.
        If fileNameAlert2 = "" Then Exit Sub
        If ToolStripMenuItem12.Checked = True Then
            My.Computer.Audio.Play(fileNameAlert2)
        End If
    End Sub

    Private Sub ToolStripMenuItem14_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem14.Click
        If fileNameAlert2 = "" Then Exit Sub
        My.Computer.Audio.Play(fileNameAlert2)
    End Sub
End Class
