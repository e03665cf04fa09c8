Public Class CountyTests
    ''' <summary>Looks the contact up and waits for what CheckCNTY shows a second later.</summary>
    Private Function Status(logger As Logger32.frmLogger32, contact As String, shown As String) As String
        ' Label6 is cleared first, so the wait below cannot pass on a status left over from an
        ' earlier contact.
        Program.Forms.frmLookup.Label6.Text = ""
        Bar.Lookup(logger, contact)
        Assert.True(Ui.WaitFor(Function() Program.Forms.frmLookup.Label6.Text = shown), Program.Forms.frmLookup.Label6.Text)
        ' The pause lets the reply reach TextBox1 after the status has appeared.
        Ui.Pause(300)
        Return logger.TextBox1.Text
    End Function

    <Fact>
    Sub ConfirmedNotConfirmedAndNewShowSendTheChosenFieldAndAlert()
        Ui.Run(Sub()
                   Bar.Defaults()
                   IO.File.WriteAllLines(Path.Combine(Bar.Beside, "AGmemberlistdated.txt"), {"W1ABC,15-Jan-2024"})
                   Program.Settings.fileNameAlert = Bar.Wav()
                   Dim logger As New Logger32.frmLogger32()
                   Dim main = Bar.Connect(logger)
                   Dim before = Bar.Played()
                   ' W1ABC's county is confirmed in the logbook, so only STATE and CNTY are sent,
                   ' with a space after each colon and no eQSL comment.
                   Assert.Equal("<STATE: 2>CT<CNTY: 8>Hartford", Status(logger, Bar.Contact, "confirmed"))
                   Assert.Equal(before, Bar.Played())
                   ' KH6AB worked Hawaii without a QSL, so "not confirmed" (13 characters) goes
                   ' into the default QSLMSG field. KH6AB is missing from the member list, so the
                   ' reply also carries "not eQSL user".
                   Assert.Equal("<QSLMSG: 13>not confirmed<COMMENT:13>not eQSL user",
                                Status(logger, "<CALL:5>KH6AB<APP_COUNTRY:16>Hawaiian Islands<STATE:2>HI<APP_CNTY:6>Hawaii", "not confirmed"))
                   Assert.True(Ui.WaitFor(Function() Bar.Played() > before))
                   ' The status field is read from the radio buttons when the reply is sent, so
                   ' checking RadioButton3 moves the next status into USER_2.
                   Program.Forms.frmSetupMessage.RadioButton3.Checked = True
                   main.ToolStripMenuItem3.PerformClick()
                   before = Bar.Played()
                   ' The logbook holds TX,Jackson but not TX,Jack, so Jack counts as a new county:
                   ' "new county !!!" is 14 characters.
                   Assert.Equal("<USER_2: 14>new county !!!<COMMENT:13>not eQSL user",
                                Status(logger, "<CALL:5>K5JCK<APP_COUNTRY:3>USA<STATE:2>TX<APP_CNTY:4>Jack", "new county !!!"))
                   Ui.Pause(1000)
                   ' Only fileNameAlert is set in this test, and the new-county reply leaves
                   ' played.raw untouched.
                   Assert.Equal(before, Bar.Played())
               End Sub)
    End Sub

    <Fact>
    Sub LoggingANewCountyAddsItOnceToTheNotConfirmedAndAlerts()
        Ui.Run(Sub()
                   Bar.Defaults()
                   Program.Settings.fileNameAlert2 = Bar.Wav()
                   ' The second alert sound must both have a file and be switched on.
                   Program.Settings.AudioAlert2 = True
                   Dim logger As New Logger32.frmLogger32()
                   Dim main = Bar.Connect(logger)
                   main.ToolStripMenuItem6.PerformClick()
                   Status(logger, "<CALL:5>W1NEW<APP_COUNTRY:3>USA<STATE:2>CT<APP_CNTY:7>Tolland", "new county !!!")
                   Dim before = Bar.Played()
                   ' Button2 posts event 111 to the bar with no text, and the bar then counts the
                   ' new county as logged.
                   logger.Button2.PerformClick()
                   ' The three worked counties plus Tolland make 4.
                   Assert.True(Ui.WaitFor(Function() Program.Forms.frmSummary.Label4.Text = " 4"))
                   Assert.True(Ui.WaitFor(Function() Bar.Played() > before))
                   ' Logging the same contact a second time must leave every count unchanged.
                   logger.Button2.PerformClick()
                   Ui.Pause(500)
                   Assert.Equal({" 4", " 2", " 2"}, {Program.Forms.frmSummary.Label4.Text, Program.Forms.frmSummary.Label5.Text, Program.Forms.frmSummary.Label6.Text})
                   ' Tolland is appended once, after the HI,Hawaii that came from the logbook.
                   Assert.EndsWith("HI,Hawaii" & vbCrLf & "CT,Tolland" & vbCrLf, tempCNTYnotcfmed)
               End Sub)
    End Sub
End Class
