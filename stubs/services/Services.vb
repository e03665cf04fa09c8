' Stands in for the three services that Lookup4Cnty reaches: QRZ XML (log in, then search with the
' session key), HamQTH ADIF (search with user name and password) and eQSL's member list. It answers
' on 127.0.0.1 from the files beside it: callbook.txt (call, state, county a line) and
' AGMemberListDated.txt (call and date a line).
' Usage: Services.exe port user-name password session-lifetime-in-seconds
Module Services
    Private userName, passWord As String
    Private lifetime As TimeSpan
    Private ReadOnly sessions As New Dictionary(Of String, Date)
    Private ReadOnly folder As String = Path.GetDirectoryName(GetType(Services).Assembly.Location)

    Sub Main(args As String())
        userName = args(1)
        passWord = args(2)
        lifetime = TimeSpan.FromSeconds(Val(args(3)))
        Dim listener As New Net.HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("Answering on http://127.0.0.1:" & args(0) & "/")
        Do
            Dim context = listener.GetContext()
            Dim reply = Text.Encoding.UTF8.GetBytes(Answer(context.Request.Url.AbsolutePath, context.Request.Url.Query))
            context.Response.OutputStream.Write(reply, 0, reply.Length)
            context.Response.Close()
        Loop
    End Sub

    ''' <summary>The reply to one request; QRZ separates its query values with ";".</summary>
    Function Answer(address As String, query As String) As String
        Dim values As New Dictionary(Of String, String)
        For Each pair In query.TrimStart("?"c).Split(";"c, "&"c).Where(Function(p) p.Contains("="))
            values(pair.Substring(0, pair.IndexOf("="c))) = Uri.UnescapeDataString(pair.Substring(pair.IndexOf("="c) + 1))
        Next
        If address.EndsWith("/AGMemberListDated.txt") Then Return File.ReadAllText(Path.Combine(folder, "AGMemberListDated.txt"))
        If address.EndsWith("/adif.php") Then
            If Value(values, "u") <> userName OrElse Value(values, "p") <> passWord Then Return "Wrong user name or password"
            Dim found = Lookup(Value(values, "callsign"))
            If found Is Nothing Then Return "Callsign not found"
            Return Field("CALL", found(0)) & Field("STATE", found(1)) & Field("CNTY", found(2)) & "<EOR>"
        End If
        If address.EndsWith("/current/") Then
            Dim key = Value(values, "s")
            If Not sessions.ContainsKey(key) OrElse sessions(key) < Date.Now Then Return Qrz("<Session><Error>Session Timeout</Error></Session>")
            Dim found = Lookup(Value(values, "callsign"))
            If found Is Nothing Then Return Qrz("<Session><Error>Not found: " & Value(values, "callsign") & "</Error></Session>")
            Return Qrz("<Callsign><call>" & found(0) & "</call><state>" & found(1) & "</state><county>" & found(2) & "</county></Callsign>")
        End If
        If Value(values, "username") <> userName OrElse Value(values, "password") <> passWord Then
            Return Qrz("<Session><Error>Username/password incorrect</Error></Session>")
        End If
        Dim newKey = Guid.NewGuid().ToString("N")
        sessions(newKey) = Date.Now.Add(lifetime)
        Return Qrz("<Session><Key>" & newKey & "</Key><SubExp>" &
                   Date.Now.AddYears(1).ToString("ddd MMM d HH:mm:ss yyyy", Globalization.CultureInfo.InvariantCulture) & "</SubExp></Session>")
    End Function

    Private Function Value(values As Dictionary(Of String, String), name As String) As String
        Return If(values.ContainsKey(name), values(name), "")
    End Function

    ''' <summary>The callbook's call, state and county of the call, or Nothing.</summary>
    Private Function Lookup(callSign As String) As String()
        Return File.ReadAllLines(Path.Combine(folder, "callbook.txt")).Select(Function(line) line.Split(","c)).
            FirstOrDefault(Function(entry) entry.Length = 3 AndAlso String.Equals(entry(0), callSign, StringComparison.OrdinalIgnoreCase))
    End Function

    Private Function Field(name As String, text As String) As String
        Return "<" & name & ":" & text.Length & ">" & text
    End Function

    Private Function Qrz(body As String) As String
        Return "<?xml version=""1.0"" encoding=""utf-8"" ?>" & vbLf & "<QRZDatabase version=""1.34"">" & body & "</QRZDatabase>"
    End Function
End Module
