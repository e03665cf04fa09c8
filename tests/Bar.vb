''' <summary>
''' The settings and files of one test, and the bar opened on them as the program opens it.
''' </summary>
Module Bar
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "Lookup4Cnty.Tests")

    ''' <summary>Writes a logbook ADIF, one QSO a line, and returns its path.</summary>
    Function Logbook(ParamArray qsos() As String) As String
        Directory.CreateDirectory(Folder)
        Dim file = Path.Combine(Folder, "logbook" & Guid.NewGuid().ToString("N") & ".adi")
        IO.File.WriteAllLines(file, qsos)
        Return file
    End Function

    ''' <summary>A wav file of one second, and its path.</summary>
    Function Wav() As String
        Directory.CreateDirectory(Folder)
        Dim file = Path.Combine(Folder, "alert.wav")
        Using writer As New BinaryWriter(IO.File.Create(file))
            writer.Write("RIFF".ToCharArray()) : writer.Write(36 + 44100) : writer.Write("WAVEfmt ".ToCharArray())
            writer.Write(16) : writer.Write(CShort(1)) : writer.Write(CShort(1)) : writer.Write(22050) : writer.Write(44100)
            writer.Write(CShort(2)) : writer.Write(CShort(16)) : writer.Write("data".ToCharArray()) : writer.Write(44100)
            writer.Write(New Byte(44099) {})
        End Using
        Return file
    End Function

    ''' <summary>When the sound card stand-in last played something.</summary>
    Function Played() As Date
        Return IO.File.GetLastWriteTimeUtc("played.raw")
    End Function

    ''' <summary>The folder of the program and of the services' replacement, as they run here.</summary>
    Public ReadOnly Beside As String = Path.GetDirectoryName(GetType(Bar).Assembly.Location)
    Private servicePort As Integer

    ''' <summary>
    ''' Settings as a new user has them, with no automatic download, pointed at the replacement of
    ''' the lookup services (user name N0CALL, password secret), started here once.
    ''' </summary>
    Sub Defaults()
        If servicePort = 0 Then
            If Directory.Exists(Folder) Then Directory.Delete(Folder, True)
            Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
            probe.Start()
            servicePort = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
            probe.Stop()
            IO.File.WriteAllLines(Path.Combine(Beside, "callbook.txt"), {"W1ABC,CT,Hartford", "W1NEW,CT,Tolland", "K5JCK,TX,Jack", "KH6AB,HI,Hawaii"})
            IO.File.WriteAllLines(Path.Combine(Beside, "AGMemberListDated.txt"), {"W1ABC,15-Jan-2024"})
            Dim server As New Thread(Sub() Services.Services.Main({CStr(servicePort), "N0CALL", "secret", "3600"})) With {.IsBackground = True}
            server.Start()
        End If
        Program.Settings.Reset()
        Program.Settings("QRZxmlAddress") = "http://127.0.0.1:" & servicePort & "/xml/"
        Program.Settings("HamQTHAddress") = "http://127.0.0.1:" & servicePort & "/"
        Program.Settings("eQSLAddress") = "http://127.0.0.1:" & servicePort & "/"
        Program.Settings.autoDownload = False
        Connected = False
        Logger32TextBoxhWnd = IntPtr.Zero
    End Sub

    ''' <summary>
    ''' The settings read anew from user.config, as the next start reads them (Mono's Reload keeps
    ''' the values that it has already read).
    ''' </summary>
    Sub Reload()
        GetType(Program.MySettings).GetField("defaultInstance", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, New Program.MySettings())
    End Sub

    Function Open() As frmMain
        Program.Forms.frmMain.Show()
        Ui.WaitFor(Function() Program.Forms.frmMain.Visible)
        Return Program.Forms.frmMain
    End Function

    ''' <summary>Logger32's side of the contact: the text it writes into the bar's box.</summary>
    Sub Receive(main As frmMain, text As String)
        SendMessage(main.RichTextBox1.Handle, WM_SETTEXT, 0, text)
        Assert.True(Ui.WaitFor(Function() main.RichTextBox1.Text = text), main.RichTextBox1.Text)
    End Sub

    Public Const Contact As String = "<CALL:5>W1ABC<APP_COUNTRY:3>USA<STATE:2>CT<APP_CNTY:8>Hartford"

    ''' <summary>The bar on a logbook, logged in where QRZ is chosen, beside Logger32's stand-in.</summary>
    Function Connect(logger As Logger32.frmLogger32) As frmMain
        Program.Settings.fileName = Logbook("<CALL:5>W1ABC<DXCC:3>291<CNTY:11>CT,Hartford<QSL_RCVD:1>Y<EOR>",
                                            "<CALL:5>K5JSN<DXCC:3>291<CNTY:10>TX,Jackson<QSL_RCVD:1>Y<EOR>",
                                            "<CALL:5>KH6AB<DXCC:3>110<CNTY:9>HI,Hawaii<EOR>")
        Program.Settings.username = "N0CALL"
        Program.Settings.password = "secret"
        Program.Settings.userNameHamQTH = "N0CALL"
        Program.Settings.passWordHamQTH = "secret"
        logger.Show()
        Dim main = Open()
        Assert.True(Ui.WaitFor(Function() Logger32TextBoxhWnd <> IntPtr.Zero))
        Return main
    End Function

    Sub Lookup(logger As Logger32.frmLogger32, text As String)
        logger.TextBox2.Text = text
        logger.Button1.PerformClick()
    End Sub

    Sub Close()
        If Program.Forms.frmMain.Visible Then Program.Forms.frmMain.Close()
        Ui.Pause(100)
    End Sub
End Module
