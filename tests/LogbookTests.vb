''' <summary>
''' Choosing a logbook through the menu must replace the worked, confirmed and not-confirmed county
''' lists and their totals with ones built from that file.
''' </summary>
Public Class LogbookTests
    <Fact>
    Sub OpenLogbookAdifRebuildsTheCountyListsFromTheChosenFile()
        Ui.Run(Sub()
                   Bar.Defaults()
                   ' The logbook at start holds only ME,Oxford, so any county seen afterwards can
                   ' only come from the chosen file.
                   Program.Settings.fileName = Bar.Logbook("<CALL:5>W1ABC<DXCC:3>291<CNTY:9>ME,Oxford<QSL_RCVD:1>Y<EOR>")
                   Dim main = Bar.Open()
                   ' DXCC 1 (NS,Kings) and 91 drop out, while 291, 6 and 110 count. The two
                   ' CT,Hartford QSOs count once. EQSL_QSL_RCVD Y confirms AK,Juneau. CT,Hartford
                   ' is confirmed by the later W1AAB QSO, so it follows Juneau in the confirmed
                   ' list.
                   Dim chosen = Bar.Logbook(
                       "<CALL:5>W1AAA<DXCC:3>291<CNTY:11>CT,Hartford<QSL_RCVD:1>N<EOR>",
                       "<CALL:5>KL7AA<DXCC:1>6<CNTY:9>AK,Juneau<EQSL_QSL_RCVD:1>Y<EOR>",
                       "<CALL:5>KH6AA<DXCC:3>110<CNTY:9>HI,Hawaii<EOR>",
                       "<CALL:5>VE1AA<DXCC:1>1<CNTY:9>NS,Kings<QSL_RCVD:1>Y<EOR>",
                       "<CALL:5>XX1AA<DXCC:2>91<CNTY:9>XX,Other<EOR>",
                       "<CALL:5>W1AAB<DXCC:3>291<CNTY:11>CT,Hartford<QSL_RCVD:1>Y<EOR>",
                       "<CALL:5>W5AAA<DXCC:3>291<CNTY:10>TX,Jackson<EOR>",
                       "<CALL:5>W5AAB<DXCC:3>291<CNTY:10>TX,Jackson<EOR>")
                   Ui.ChooseFile(main.OpenFileDialog1, chosen)
                   ' OpenFileDialog1 has already been set to return the chosen path, so this menu
                   ' click loads it.
                   main.ToolStripMenuItem2.PerformClick()
                   Assert.Equal(chosen, Program.Settings.fileName)
                   Assert.Equal("CT,Hartford" & vbCrLf & "AK,Juneau" & vbCrLf & "HI,Hawaii" & vbCrLf & "TX,Jackson" & vbCrLf, tempCNTYworked)
                   Assert.Equal("AK,Juneau" & vbCrLf & "CT,Hartford" & vbCrLf, tempCNTYcfmed)
                   Assert.Equal("HI,Hawaii" & vbCrLf & "TX,Jackson" & vbCrLf, tempCNTYnotcfmed)
                   ' The totals are 4 worked, 2 confirmed and 2 not confirmed.
                   Assert.Equal({4, 2, 2}, {totalWorked, totalCfmed, totalNotCfmed})
               End Sub)
    End Sub
End Class
