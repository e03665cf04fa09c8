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

    ''' <summary>Settings as a new user has them, with no automatic download.</summary>
    Sub Defaults()
        Program.Settings.Reset()
        Program.Settings.autoDownload = False
        Connected = False
        Logger32TextBoxhWnd = IntPtr.Zero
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

    Sub Close()
        If Program.Forms.frmMain.Visible Then Program.Forms.frmMain.Close()
        Ui.Pause(100)
    End Sub
End Module
