''' <summary>
''' Starts the bar from Bar.Defaults with Program.Settings.fileName pointing at a logbook, then
''' checks what loading at startup produces: the counts shown in the summary form, or the message
''' box text that Ui collects when the file is absent.
''' </summary>
Public Class StartTests
    <Fact>
    Sub LoadReadsTheLogbookInTheSettingsIntoTheSummary()
        Ui.Run(Sub()
                   Bar.Defaults()
                   Program.Settings.fileName = Bar.Logbook(
                       "<CALL:5>W1ABC<DXCC:3>291<CNTY:11>CT,Hartford<QSL_RCVD:1>Y<EOR>",
                       "<CALL:5>W1ABD<DXCC:3>291<CNTY:11>CT,Hartford<QSL_RCVD:1>N<EOR>",
                       "<CALL:5>KH6AB<DXCC:3>110<CNTY:9>HI,Hawaii<EOR>")
                   Dim main = Bar.Open()
                   main.ToolStripMenuItem6.PerformClick()
                   Assert.True(Program.Forms.frmSummary.Visible)
                   ' Each expected label text has a leading space before its count.
                   Assert.Equal({" 2", " 1", " 1"}, {Program.Forms.frmSummary.Label4.Text, Program.Forms.frmSummary.Label5.Text, Program.Forms.frmSummary.Label6.Text})
               End Sub)
    End Sub

    <Fact>
    Sub WithoutTheLogbookTheBarStillOpens()
        Ui.Run(Sub()
                   Bar.Defaults()
                   Program.Settings.fileName = Path.Combine(Bar.Folder, "missing.adi")
                   Dim main = Bar.Open()
                   ' Ui closes each message box and keeps its text, so startup continues and this
                   ' single message is the only one recorded.
                   Assert.Equal({"Logbook ADIF not found. Open correct Logbook ADIF."}, Ui.Messages)
                   Assert.Equal("QRZ XML", main.Label5.Text)
               End Sub)
    End Sub
End Class
