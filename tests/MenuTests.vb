''' <summary>
''' Drives the bar's menus inside Ui.Run, clicking items with PerformClick and then checking both
''' the visible controls and the values held in Program.Settings and the module-level strings. Each
''' test starts from Bar.Defaults so values left by an earlier test do not carry over, and Ui.Run
''' closes any form still open when the test ends. The setup forms are reached through Program.Forms
''' only after their menu item has been clicked.
''' </summary>
Public Class MenuTests
    <Fact>
    Sub SetupMessageAppliesTheTextsAndTheFieldChoice()
        Ui.Run(Sub()
                   Bar.Defaults()
                   Dim main = Bar.Open()
                   main.ToolStripMenuItem11.PerformClick()
                   Dim setup = Program.Forms.frmSetupMessage
                   Assert.True(setup.Visible)
                   setup.TextBox1.Text = "NEW ONE"
                   setup.TextBox2.Text = "NEED QSL"
                   ' The final assertion pairs these two choices with USER_2 and USER_3 and
                   ' expects QSLMSG, USER_1 and COMMENT to stay False.
                   setup.RadioButton3.Checked = True
                   setup.RadioButton5.Checked = True
                   setup.Button1.PerformClick()
                   ' Button1 both applies the values and hides the form, so Visible is checked
                   ' False before the stored values are read.
                   Assert.False(setup.Visible)
                   ' The texts are read from module-level variables, so other code can see them
                   ' without the form being open.
                   Assert.Equal({"NEW ONE", "NEED QSL"}, {strNew, strNotConfirmed})
                   Assert.Equal({False, False, True, False, True}, {Program.Settings.QSLMSG, Program.Settings.USER_1, Program.Settings.USER_2, Program.Settings.COMMENT, Program.Settings.USER_3})
               End Sub)
    End Sub

    <Fact>
    Sub SetupMessageTextsComeBackAtTheNextStart()
        Ui.Run(Sub()
                   Bar.Defaults()
                   ' A new user: the user.config just saved is deleted.
                   Program.Settings.Save()
                   ' Of every user.config under the local application data folder, the one written
                   ' last is the one Save just produced, so ordering by write time and taking Last
                   ' picks it; deleting it makes the next Reload start with no saved values.
                   IO.File.Delete(Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "user.config",
                                                     SearchOption.AllDirectories).OrderBy(Function(saved) IO.File.GetLastWriteTimeUtc(saved)).Last())
                   Bar.Reload()
                   Dim main = Bar.Open()
                   main.ToolStripMenuItem11.PerformClick()
                   Program.Forms.frmSetupMessage.TextBox1.Text = "NEW ONE"
                   Program.Forms.frmSetupMessage.Button1.PerformClick()
                   main.Close()
                   Program.Settings.Save()
                   Bar.Reload()
                   Bar.Open()
                   ' Only TextBox1 was changed before the save, so the second text is expected
                   ' back at its default after the reload.
                   Assert.Equal({"NEW ONE", "not confirmed"}, {strNew, strNotConfirmed})
               End Sub)
    End Sub

    <Fact>
    Sub SetupQrzHamQthAppliesTheCredentials()
        Ui.Run(Sub()
                   Bar.Defaults()
                   Dim main = Bar.Open()
                   main.SetupToolStripMenuItem.PerformClick()
                   Dim setup = Program.Forms.frmSetup
                   Assert.True(setup.Visible)
                   setup.TextBox1.Text = "N0QRZ"
                   setup.TextBox2.Text = "secret"
                   setup.TextBox3.Text = "N0HQ"
                   setup.TextBox4.Text = "hidden"
                   setup.Button1.PerformClick()
                   Assert.False(setup.Visible)
                   ' Button1 must write each credential to two places: the module variables and
                   ' Program.Settings.
                   Assert.Equal({"N0QRZ", "secret", "N0HQ", "hidden"}, {userName, passWord, userNameHamQTH, passWordHamQTH})
                   Assert.Equal({"N0QRZ", "secret", "N0HQ", "hidden"}, {Program.Settings.username, Program.Settings.password, Program.Settings.userNameHamQTH, Program.Settings.passWordHamQTH})
               End Sub)
    End Sub

    <Fact>
    Sub ChoosingTheLookupServiceKeepsExactlyOneChecked()
        Ui.Run(Sub()
                   Bar.Defaults()
                   Dim main = Bar.Open()
                   ' Clicking ToolStripMenuItem10 moves the check to it, Label5 names HamQTH, and
                   ' frmSetup enables only TextBox3 of the two user boxes.
                   main.ToolStripMenuItem10.PerformClick()
                   Assert.Equal({False, True}, {main.ToolStripMenuItem9.Checked, main.ToolStripMenuItem10.Checked})
                   Assert.Equal("HamQTH ADIF", main.Label5.Text)
                   Assert.Equal({False, True}, {Program.Forms.frmSetup.TextBox1.Enabled, Program.Forms.frmSetup.TextBox3.Enabled})
                   ' A second click on the already checked item flips back to QRZ, so these items
                   ' toggle rather than only select.
                   main.ToolStripMenuItem10.PerformClick()
                   Assert.Equal({True, False}, {main.ToolStripMenuItem9.Checked, main.ToolStripMenuItem10.Checked})
                   Assert.Equal("QRZ XML", main.Label5.Text)
                   ' Clicking ToolStripMenuItem9 while it is checked flips the choice too, and at
                   ' every step exactly one of the two items is checked.
                   main.ToolStripMenuItem9.PerformClick()
                   Assert.Equal({False, True}, {main.ToolStripMenuItem9.Checked, main.ToolStripMenuItem10.Checked})
               End Sub)
    End Sub

    <Fact>
    Sub EachAudioAlertTakesItsWavFileAndPlaysItForTest()
        Ui.Run(Sub()
                   Bar.Defaults()
                   Dim main = Bar.Open()
                   Dim wav = Bar.Wav()
                   ' Each tuple holds the file dialog, the item that opens it, the item that plays
                   ' the sound and the box that shows the path, for the first and then the second
                   ' alert.
                   For Each alert In {(main.OpenFileDialog2, main.ToolStripMenuItem4, main.ToolStripMenuItem5, main.TextBox3),
                                      (main.OpenFileDialog3, main.ToolStripMenuItem13, main.ToolStripMenuItem14, main.TextBox6)}
                       ' ChooseFile must come before the dialog opens, because Ui's timer fills in
                       ' the dialog only while it is set as the chosen one.
                       Ui.ChooseFile(alert.Item1, wav)
                       alert.Item2.PerformClick()
                       Assert.Equal(wav, alert.Item4.Text)
                       ' Bar.Played is read before the play item is clicked, and WaitFor pumps
                       ' messages for up to five seconds because the count may rise only after
                       ' PerformClick returns.
                       Dim before = Bar.Played()
                       alert.Item3.PerformClick()
                       Assert.True(Ui.WaitFor(Function() Bar.Played() > before))
                   Next
                   Assert.Equal({wav, wav}, {Program.Settings.fileNameAlert, Program.Settings.fileNameAlert2})
               End Sub)
    End Sub

    <Fact>
    Sub ExitFromTheMenuOrTheXSavesTheMenuChecks()
        Ui.Run(Sub()
                   Bar.Defaults()
                   Dim main = Bar.Open()
                   main.ToolStripMenuItem3.PerformClick()
                   main.ToolStripMenuItem12.PerformClick()
                   main.ToolStripMenuItem8.PerformClick()
                   main.ExitToolStripMenuItem.PerformClick()
                   Assert.True(main.IsDisposed)
                   ' These settings are read after the form is disposed, so exiting is what writes
                   ' the three menu checks back to Program.Settings.
                   Assert.Equal({False, True, True}, {Program.Settings.AudioAlert, Program.Settings.AudioAlert2, Program.Settings.autoDownload})
                   main = Bar.Open()
                   main.ToolStripMenuItem10.PerformClick()
                   ' Label6 serves as the close X; Ui.Click posts a left button down and up at (5,
                   ' 5) on it and then pumps messages for 200 ms.
                   Ui.Click(main.Label6)
                   Assert.True(main.IsDisposed)
                   Assert.Equal({False, True}, {Program.Settings.UseQRZxml, Program.Settings.UseHamQTHadif})
               End Sub)
    End Sub

    <Fact>
    Sub DraggingTheLabelOrTheFormMovesTheBar()
        Ui.Run(Sub()
                   Bar.Defaults()
                   Dim main = Bar.Open()
                   For Each grip As Control In {main.Label5, main}
                       Dim start = main.Location
                       ' Ui.Drag presses at (10, 5), moves to (40, 25) and releases there, so the
                       ' expected shift from start is 40 − 10 = 30 across and 25 − 5 = 20 down.
                       Ui.Drag(grip, 10, 5, 40, 25)
                       Assert.True(Ui.WaitFor(Function() main.Location = start + New Size(30, 20)), main.Location.ToString())
                   Next
               End Sub)
    End Sub
End Class
