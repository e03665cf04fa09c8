''' <summary>
''' These tests play Logger32's side of the registered-message protocol, check how the bar reads the
''' contact text Logger32 writes, and check the messages the bar's hidden controls post.
''' </summary>
Public Class Logger32Tests
    <Fact>
    Sub AnAcceptedHandshakeConnectsAndClosingTellsLogger32()
        Ui.Run(Sub()
                   Bar.Defaults()
                   Dim logger As New Logger32.frmLogger32()
                   logger.Show()
                   Dim main = Bar.Open()
                   Assert.True(Ui.WaitFor(Function() Logger32TextBoxhWnd = logger.TextBox1.Handle))
                   Assert.True(Connected)
                   Assert.Equal(Color.LightGreen, main.Label2.BackColor)
                   Assert.Equal({main.Handle, main.RichTextBox1.Handle}, {logger.Clients(0), logger.ClientBoxes(0)})
                   Bar.Close()
                   Assert.True(Ui.WaitFor(Function() logger.Clients(0) = IntPtr.Zero))
                   Assert.StartsWith("Logger32 1: message 4,", CStr(logger.ListBox1.Items(logger.ListBox1.Items.Count - 1)))
               End Sub)
    End Sub

    <Fact>
    Sub WhileLogger32IsNotRunningTheTimerLooksForItEveryFiveSeconds()
        Ui.Run(Sub()
                   Bar.Defaults()
                   Dim main = Bar.Open()
                   ' With no Logger32 running, the timer retries every 5000 ms, so the 7000 ms
                   ' wait covers one full interval.
                   Assert.Equal({True, 5000}, {main.Timer.Enabled, main.Timer.Interval})
                   Dim logger As New Logger32.frmLogger32()
                   logger.Show()
                   Assert.True(Ui.WaitFor(Function() Connected, 7000))
               End Sub)
    End Sub

    <Fact>
    Sub ARefusedHandshakeTriesTheNextMessageUntilFiveAreRefused()
        Ui.Run(Sub()
                   Bar.Defaults()
                   Dim logger As New Logger32.frmLogger32()
                   logger.Show()
                   ' The test takes slot 0 itself, so the bar's first handshake is refused and it
                   ' moves on to "Logger32 2".
                   PostMessage(logger.Handle, logger.Messages(0), 1, logger.Handle)
                   Assert.True(Ui.WaitFor(Function() logger.Clients(0) <> IntPtr.Zero))
                   Dim main = Bar.Open()
                   Assert.True(Ui.WaitFor(Function() Connected))
                   Assert.Equal(RegisterWindowMessage("Logger32 2"), L32Msg)
                   ' Closing frees slot 1 again.
                   Bar.Close()
                   ' The test now fills slots 1 to 4 itself, so all five registered messages are
                   ' held.
                   For slot = 1 To 4
                       PostMessage(logger.Handle, logger.Messages(slot), 1, logger.Handle)
                   Next
                   ' Defaults clears Connected, so the failed handshakes alone set the result.
                   Bar.Defaults()
                   main = Bar.Open()
                   Assert.True(Ui.WaitFor(Function() Ui.Messages.Contains("Unable to connect to Logger32.  I tried 5 different registered messages and all were rejected")))
                   Assert.False(Connected)
               End Sub)
    End Sub

    <Fact>
    Sub TheContactFromLogger32IsReadForUsHawaiiAndAlaskaOnly()
        Ui.Run(Sub()
                   Bar.Defaults()
                   Dim main = Bar.Open()
                   ' The state and county become tempStringCNTY as "state,county".
                   Bar.Receive(main, "<CALL:5>W1ABC<APP_COUNTRY:3>USA<STATE:2>CT<APP_CNTY:8>Hartford")
                   Assert.Equal({"W1ABC", "CT,Hartford"}, {strCall, tempStringCNTY})
                   Assert.True(flagLookup)
                   ' A call with a suffix such as /QRP is kept whole, length 10.
                   Bar.Receive(main, "<CALL:10>KH6ABC/QRP<APP_COUNTRY:16>Hawaiian Islands<STATE:2>HI<APP_CNTY:6>Hawaii")
                   Assert.Equal({"KH6ABC/QRP", "HI,Hawaii"}, {strCall, tempStringCNTY})
                   Bar.Receive(main, "<CALL:5>KL7AB<APP_COUNTRY:6>Alaska<STATE:2>AK<APP_CNTY:17>Matanuska-Susitna")
                   Assert.Equal({"KL7AB", "AK,Matanuska-Susitna"}, {strCall, tempStringCNTY})
                   Assert.True(flagLookup)
                   ' A Canadian contact gives no county and no lookup.
                   Bar.Receive(main, "<CALL:5>VE1AA<APP_COUNTRY:6>Canada<STATE:2>NS<APP_CNTY:5>Kings")
                   Assert.Equal("", tempStringCNTY)
                   Assert.False(flagLookup)
               End Sub)
    End Sub

    <Fact>
    Sub RadioModeIsIgnoredNoCountyIsNotValidAndEorClears()
        Ui.Run(Sub()
                   Bar.Defaults()
                   Dim main = Bar.Open()
                   ' A USA contact without APP_CNTY is marked "not valid county".
                   Bar.Receive(main, "<CALL:5>W1ABC<APP_COUNTRY:3>USA<STATE:2>CT")
                   Assert.Equal("not valid county", tempStringCNTY)
                   ' "<EOR>" clears the county and resets the status label.
                   Bar.Receive(main, "<EOR>")
                   Assert.Equal({"waiting for lookup", ""}, {main.Label4.Text, tempStringCNTY})
                   ' A text that begins with APP_RADIO_MODE is ignored, so the county stays as
                   ' "<EOR>" left it and no lookup starts.
                   Bar.Receive(main, "<APP_RADIO_MODE:2>CW<CALL:5>K1XYZ<APP_COUNTRY:3>USA")
                   Assert.Equal("", tempStringCNTY)
                   Assert.False(flagLookup)
               End Sub)
    End Sub

    <Fact>
    Sub TheHiddenControlsPostTheirMessagesAndLogger32EventsAreHandled()
        Ui.Run(Sub()
                   Bar.Defaults()
                   Dim logger As New Logger32.frmLogger32()
                   logger.Show()
                   Dim main = Bar.Open()
                   Assert.True(Ui.WaitFor(Function() Logger32TextBoxhWnd <> IntPtr.Zero))
                   main.sndText.Text = "<QSLMSG:3>TNX"
                   For Each control In {main.Command1, main.Command2, main.Command3, main.Command4, main.Command5, main.Button1}
                       control.PerformClick()
                   Next
                   ' The count of 10 is the three handshake messages plus seven messages from the
                   ' six controls.
                   Assert.True(Ui.WaitFor(Function() logger.ListBox1.Items.Count = 10))
                   Assert.Equal("<QSLMSG:3>TNX", logger.TextBox1.Text)
                   ' Substring(20) strips the 20 characters of "Logger32 1: message ", which
                   ' leaves "event, value".
                   Assert.Equal({"25, 1", "26, 1", "12, 0", "11, 0", "25, 0", "26, 0", "122, 0"},
                                logger.ListBox1.Items.Cast(Of String)().Skip(3).Select(Function(line) line.Substring(20)))
                   ' These events are sent as Logger32 posts them: 99 with value 2, then 102 and
                   ' 105.
                   For Each logEvent In {(99, 2), (102, 0), (105, 0)}
                       logger.TextBox3.Text = CStr(logEvent.Item1)
                       logger.TextBox4.Text = CStr(logEvent.Item2)
                       logger.Button4.PerformClick()
                   Next
                   ' Label3 shows the last event received.
                   Assert.True(Ui.WaitFor(Function() main.Label3.Text = "Received message 105"))
                   Assert.Equal("Using Radio 2", RadioInUse)
                   Assert.True(flagSpot)
               End Sub)
    End Sub
End Class
