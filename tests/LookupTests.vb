Public Class LookupTests
    <Fact>
    Sub QrzLogsInAtStartAndSendsTheStateAndCountyFound()
        Ui.Run(Sub()
                   Bar.Defaults()
                   Dim logger As New Logger32.frmLogger32()
                   Dim main = Bar.Connect(logger)
                   Dim expires = Date.Now.AddYears(1).ToString("MMM d yyyy", Globalization.CultureInfo.InvariantCulture)
                   Assert.True(Ui.WaitFor(Function() main.ToolStripMenuItem1.Text = "Exp Date for QRZ XML: " & expires), main.ToolStripMenuItem1.Text)
                   Bar.Lookup(logger, Bar.Contact)
                   ' The state and county are written into Logger32's entry box.
                   Assert.True(Ui.WaitFor(Function() logger.TextBox1.Text = "<STATE: 2>CT<CNTY: 8>Hartford"), logger.TextBox1.Text)
                   Assert.Equal({"W1ABC found", "State: CT, CNTY: Hartford"}, {main.Label4.Text, Program.Forms.frmLookup.Label1.Text})
                   Assert.True(Program.Forms.frmLookup.Visible)
                   ' Pointing the QRZ address at a local file makes the next login read this fixed
                   ' reply.
                   Dim login = Path.Combine(Bar.Folder, "login.xml")
                   IO.File.WriteAllText(login, "<QRZDatabase><Session><Key>k</Key><SubExp>non-subscriber</SubExp></Session></QRZDatabase>")
                   Program.Settings("QRZxmlAddress") = New Uri(login).AbsoluteUri
                   main.SetupToolStripMenuItem.PerformClick()
                   ' QRZ is the chosen service, so applying the setup logs in again.
                   Program.Forms.frmSetup.Button1.PerformClick()
                   ' A SubExp that is not a date is shown as it stands.
                   Assert.True(Ui.WaitFor(Function() main.ToolStripMenuItem1.Text = "Exp Date for QRZ XML: non-subscriber"), main.ToolStripMenuItem1.Text)
               End Sub)
    End Sub

    <Fact>
    Sub QrzSaysNotFoundLogsInAgainAfterATimeoutAndOpensTheSetupOnAWrongPassword()
        Ui.Run(Sub()
                   Bar.Defaults()
                   Dim logger As New Logger32.frmLogger32()
                   Dim main = Bar.Connect(logger)
                   ' idString holds the session key once the login at start has finished.
                   Assert.True(Ui.WaitFor(Function() idString <> ""))
                   ' N0NE is missing from the callbook, so QRZ answers with an error and the label
                   ' reports "not found".
                   Bar.Lookup(logger, "<CALL:4>N0NE<APP_COUNTRY:3>USA<STATE:2>CT<APP_CNTY:8>Hartford")
                   Assert.True(Ui.WaitFor(Function() main.Label4.Text = "N0NE not found"), main.Label4.Text)
                   idString = "expired"
                   Bar.Lookup(logger, Bar.Contact)
                   Assert.True(Ui.WaitFor(Function() logger.TextBox1.Text = "<STATE: 2>CT<CNTY: 8>Hartford"), logger.TextBox1.Text)
                   Assert.Contains("Logger32 1: message 29, 0", logger.ListBox1.Items.Cast(Of String)())
                   Assert.True(Ui.WaitFor(Function() Program.Forms.frmLookup.Label6.Text = "confirmed"), Program.Forms.frmLookup.Label6.Text)
                   ' The new login replaced the key.
                   Assert.NotEqual("expired", idString)
                   main.SetupToolStripMenuItem.PerformClick()
                   Program.Forms.frmSetup.TextBox2.Text = "wrong"
                   Program.Forms.frmSetup.Button1.PerformClick()
                   ' QRZ's error text is shown after a leading space, and the setup form opens for
                   ' new credentials.
                   Assert.True(Ui.WaitFor(Function() main.Label4.Text = " Username/password incorrect"))
                   Assert.True(Program.Forms.frmSetup.Visible)
               End Sub)
    End Sub

    <Fact>
    Sub HamQthSendsTheStateAndCountyOrSaysNotFoundOrOpensTheSetupOnAWrongPassword()
        Ui.Run(Sub()
                   Bar.Defaults()
                   ' HamQTH is now the chosen service instead of QRZ.
                   Program.Settings.UseQRZxml = False
                   Program.Settings.UseHamQTHadif = True
                   Dim logger As New Logger32.frmLogger32()
                   Dim main = Bar.Connect(logger)
                   Bar.Lookup(logger, Bar.Contact)
                   Assert.True(Ui.WaitFor(Function() logger.TextBox1.Text = "<STATE: 2>CT<CNTY: 8>Hartford"), logger.TextBox1.Text)
                   ' HamQTH's results read differently: "found" follows two spaces, and Label1
                   ' holds "state,county".
                   Assert.Equal({"W1ABC  found", "CT,Hartford"}, {main.Label4.Text, Program.Forms.frmLookup.Label1.Text})
                   Bar.Lookup(logger, "<CALL:4>N0NE<APP_COUNTRY:3>USA<STATE:2>CT<APP_CNTY:8>Hartford")
                   Assert.True(Ui.WaitFor(Function() main.Label4.Text = "N0NE not found"), main.Label4.Text)
                   ' "Callsign not found" is not treated as a login error, so the setup form stays
                   ' hidden.
                   Assert.False(Program.Forms.frmSetup.Visible)
                   ' Changing the global directly sends the wrong password with the next search.
                   passWordHamQTH = "wrong"
                   Bar.Lookup(logger, Bar.Contact)
                   Assert.True(Ui.WaitFor(Function() main.Label4.Text = "Username or Password error"), main.Label4.Text)
                   Assert.True(Program.Forms.frmSetup.Visible)
               End Sub)
    End Sub

    <Fact>
    Sub TheEqslMemberCheckFillsTheFieldChosenInTheSetup()
        Ui.Run(Sub()
                   Bar.Defaults()
                   Dim list = Path.Combine(Bar.Beside, "AGmemberlistdated.txt")
                   ' With no member list, the eQSL field stays empty while the lookup reply is
                   ' still sent.
                   IO.File.Delete(list)
                   Dim logger As New Logger32.frmLogger32()
                   Bar.Connect(logger)
                   Bar.Lookup(logger, Bar.Contact)
                   Assert.True(Ui.WaitFor(Function() logger.TextBox1.Text = "<STATE: 2>CT<CNTY: 8>Hartford"))
                   Assert.Equal("", sendADIFeQSL)
                   IO.File.WriteAllLines(list, {"K1AA,01-Feb-2023", "W1ABC,15-Jan-2024"})
                   ' A member gets "eQSL" plus the list's date (16 characters) in COMMENT. A
                   ' non-member gets "not eQSL user".
                   For Each check In {(Bar.Contact, "<COMMENT:16>eQSL 15-Jan-2024"), ("<CALL:5>W1NEW<APP_COUNTRY:3>USA<STATE:2>CT<APP_CNTY:7>Tolland", "<COMMENT:13>not eQSL user")}
                       Bar.Lookup(logger, check.Item1)
                       Assert.True(Ui.WaitFor(Function() sendADIFeQSL = check.Item2), sendADIFeQSL)
                   Next
                   ' RadioButton5 moves the eQSL text into USER_3.
                   Program.Forms.frmSetupMessage.RadioButton5.Checked = True
                   Bar.Lookup(logger, Bar.Contact)
                   Assert.True(Ui.WaitFor(Function() sendADIFeQSL = "<USER_3:16>eQSL 15-Jan-2024"), sendADIFeQSL)
               End Sub)
    End Sub

    <Fact>
    Sub TheMemberListDownloadsFromTheMenuAndAtStartWhenEnabled()
        Ui.Run(Sub()
                   Bar.Defaults()
                   Dim list = Path.Combine(Bar.Beside, "AGmemberlistdated.txt")
                   IO.File.Delete(list)
                   Program.Settings.fileName = Bar.Logbook("<CALL:5>W1ABC<DXCC:3>291<CNTY:11>CT,Hartford<EOR>")
                   ' The download at start only happens when autoDownload is set.
                   Program.Settings.autoDownload = True
                   Dim main = Bar.Open()
                   Ui.Pause(2500)
                   ' With the list missing at start, the bar shows these two messages.
                   Assert.Equal({"AGMemberListDated.txt not found", "AGMemberListDated.txt not found" & vbCrLf & "Download AGMemberListDated.txt then reopen CheckCNTY"}, Ui.Messages)
                   main.ToolStripMenuItem7.PerformClick()
                   Assert.Equal("W1ABC,15-Jan-2024", IO.File.ReadAllText(list).Trim())
                   Assert.Equal("eQSL user list downloaded", main.Label4.Text)
                   Bar.Close()
                   IO.File.WriteAllText(list, "old list")
                   main = Bar.Open()
                   ' Reopening the bar with autoDownload set replaces the stale list.
                   Assert.True(Ui.WaitFor(Function() IO.File.ReadAllText(list).Trim() = "W1ABC,15-Jan-2024"))
                   ' This address names a folder that does not exist, so the download fails.
                   Program.Settings("eQSLAddress") = New Uri(Path.Combine(Bar.Folder, "missing") & "/").AbsoluteUri
                   main.ToolStripMenuItem7.PerformClick()
                   Assert.Equal("eQSL user list download failed", main.Label4.Text)
                   ' A failed download leaves the existing list untouched.
                   Assert.Equal("W1ABC,15-Jan-2024", IO.File.ReadAllText(list).Trim())
               End Sub)
    End Sub
End Class
