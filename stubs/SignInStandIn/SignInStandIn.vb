' Stand-in for the two web addresses LoginForm reaches, which can't be had: the forum's sign-in page
' (POST to http://www.modforum.example/forums/xmltest.php) and the registration list (GET of
' http://pastebin.com/raw.php?i=LFEkwcGk). It is not those sites: a small HTTP server on 127.0.0.1
' that the program reaches through the http_proxy setting (Mono's web requests then send the full
' address in the request line). It answers for the users in its users file (users.txt beside it:
' user name, password, forum group code, one user a line).
' Start: mono SignInStandIn.exe [port, default 8080] [users file]
Module SignInStandIn

    Private usersFile As String

    Sub Main(ByVal args As String())
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 8080)
        usersFile = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "users.txt"))

        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("Sign-in stand-in on 127.0.0.1:" & port & ", users from " & usersFile)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Threading.ThreadPool.QueueUserWorkItem(Sub() Serve(client))
        Loop
    End Sub

    '* One request: "METHOD http://host/path?query HTTP/1.1", headers, body *'
    Private Sub Serve(ByVal client As TcpClient)
        Using client
            Dim stream As NetworkStream = client.GetStream()
            Dim latin1 As Encoding = Encoding.GetEncoding(28591)
            Dim reader As New StreamReader(stream, latin1)
            Dim request As String() = reader.ReadLine().Split(" "c)
            Dim length As Integer = 0
            Dim header As String = reader.ReadLine()
            Do While header <> ""
                If header.StartsWith("Content-Length:", StringComparison.OrdinalIgnoreCase) Then length = CInt(header.Substring(15).Trim())
                If header.StartsWith("Expect: 100-continue", StringComparison.OrdinalIgnoreCase) Then Send(stream, "100 Continue", Nothing)
                header = reader.ReadLine()
            Loop
            Dim body(length - 1) As Char
            reader.ReadBlock(body, 0, length)

            Dim page As Byte() = Answer(request(0), New Uri(request(1)), Encoding.UTF8.GetString(latin1.GetBytes(body)))
            If page Is Nothing Then
                Send(stream, "404 Not Found", New Byte() {})
            Else
                Send(stream, "200 OK", page)
            End If
        End Using
    End Sub

    Private Sub Send(ByVal stream As NetworkStream, ByVal status As String, ByVal content As Byte())
        Dim head As String = "HTTP/1.1 " & status & vbCrLf
        If content IsNot Nothing Then head &= "Content-Length: " & content.Length & vbCrLf & "Connection: close" & vbCrLf
        Dim bytes As Byte() = Encoding.ASCII.GetBytes(head & vbCrLf)
        stream.Write(bytes, 0, bytes.Length)
        If content IsNot Nothing Then stream.Write(content, 0, content.Length)
    End Sub

    '* The page for an address, by host and path; Nothing when there is none *'
    Private Function Answer(ByVal method As String, ByVal url As Uri, ByVal body As String) As Byte()
        Select Case url.Host & url.AbsolutePath
            Case "www.modforum.example/forums/xmltest.php"
                If method = "POST" Then Return Encoding.UTF8.GetBytes(SignInPage(body))
            Case "pastebin.com/raw.php"
                If url.Query = "?i=LFEkwcGk" Then Return Encoding.UTF8.GetBytes(RegistrationList())
        End Select
        Return Nothing
    End Function

    '* Users file: name, password, group code *'
    Private Function ReadUsers() As List(Of String())
        Dim users As New List(Of String())
        For Each line As String In File.ReadAllLines(usersFile)
            Dim fields As String() = line.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            If fields.Length = 3 AndAlso Not line.StartsWith("#") Then users.Add(fields)
        Next
        Return users
    End Function

    Private Function Md5Hex(ByVal text As String) As String
        Dim hash As Byte() = Security.Cryptography.MD5.Create().ComputeHash(Encoding.ASCII.GetBytes(text))
        Return BitConverter.ToString(hash).Replace("-", "").ToLowerInvariant()
    End Function

    '* Body "?user=md5&md5": the page line "authentication=" whose 8th ">" field holds
    '* "(& user-Ģȩ" and the user's group code for a known user and password, no "&" otherwise *'
    Private Function SignInPage(ByVal body As String) As String
        Dim pair As String() = body.TrimStart("?"c).Split(New Char() {"="c}, 2)
        Dim user As String = pair(0)
        Dim md5 As String = If(pair.Length > 1, pair(1).Split("&"c)(0), "")
        Dim field As String = "Guest"
        For Each u As String() In ReadUsers()
            If u(0) = user AndAlso Md5Hex(u(1)) = md5 Then field = "(& " & user & "-Ģȩ" & u(2)
        Next
        Return "<html><body>" & vbLf &
            "<div id=""authentication=" & If(field = "Guest", "failed", "ok") & """><table><tr><td>" & user & "</td><td><b>" & field & vbLf &
            "</b></td></tr></table></div>" & vbLf & "</body></html>" & vbLf
    End Function

    '* The registration list: the "id=who" line with a "?user=code" entry for each user *'
    Private Function RegistrationList() As String
        Dim line As String = "id=who "
        For Each u As String() In ReadUsers()
            line &= "?" & u(0) & "=" & u(2)
        Next
        Return line & vbLf
    End Function

End Module
