''' <summary>
''' Login window that slides down from above the top of the primary screen, verifies a username and
''' password against a remote server, and opens the default MainForm instance on success. Load
''' positions the window and fills the text boxes, Shown starts FadeinTimer, FadeinTimer hands off
''' to Timer1 for the slide down, and Label3 hover toggles between Timer1 and Timer2 to slide the
''' box down or up. OkBox_Click drives the login: CheckCredentials posts an MD5-hashed password,
''' ConvertAuth maps the returned group code to a result, and FetchPageText reads a registration
''' list that must name the user. The fields Loadup, tempauthperson, emaildefault and fadeValue
''' carry state between these handlers, and FailLabel's text holds the count of wrong logins.
''' </summary>
Public Class LoginForm

    ''' <summary>
    ''' Set True the first time Timer1 finishes a slide, so the exit button image is swapped only
    ''' once.
    ''' </summary>
    Private Loadup As Boolean
    ''' <summary>
    ''' True when ConvertAuth last matched one of its rejecting group codes. OkBox_Click then shows
    ''' an "account not found" message and does not count a wrong login.
    ''' </summary>
    Private tempauthperson As Boolean
    ''' <summary>
    ''' Becomes True after a successful login. From then on the OK button only reshows MainForm, and
    ''' hovering Label3 can slide the box back up.
    ''' </summary>
    Private emaildefault As Boolean
    ''' <summary>
    ''' Fade-in step counter from 0 to 100. FadeinTimer turns it into Opacity by dividing by 100.
    ''' </summary>
    Private fadeValue As Integer
    ''' <summary>
    ''' Holds the font file loaded in LoginForm_Load, and must live as long as the fonts built from
    ''' its Families are in use.
    ''' </summary>
    Private pfc As New System.Drawing.Text.PrivateFontCollection

    Public Sub New()
        Loadup = False
        tempauthperson = False
        emaildefault = False
        fadeValue = 0

        InitializeComponent()
    End Sub

    '* Position window and load settings *'
    Private Sub LoginForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '* Center Window *'
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
        ' Starts 108 pixels above the screen's top edge. Timer1 slides it down to -1 and Timer2
        ' back up to -108, so these three numbers must stay in step.
        Me.Top = -108

        '* Set Text Font *'
        pfc.AddFontFile(Application.StartupPath + "\Font.ttf")
        ' Families(0) is the first family in the collection, here the one from Font.ttf beside the
        ' executable.
        Me.UserNLabel.Font = New System.Drawing.Font(pfc.Families(0), 10, FontStyle.Regular)
        Me.GroupLabel.Font = New System.Drawing.Font(pfc.Families(0), 10, FontStyle.Regular)

        '* Get Username and Password *'
        UsernameTextBox.Text = Support.Xml.v.ResourceStrings.bbn
        ' Both boxes are prefilled from resources. OkBox_Click rejects a box only when it holds
        ' the literal text "NULL".
        PasswordTextBox.Text = Support.Xml.v.ResourceStrings.bbo

    End Sub

    '* Start fading in *'
    Private Sub LoginForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The form becomes visible here, so the fade starts from fadeValue 0 at opacity 0.
        FadeinTimer.Start()
    End Sub

    '* Cancel Button (exit) *'
    Private Sub CancelBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelBox.Click
        Me.Close()
    End Sub

    '* Reset Exit Button image *'
    Private Sub LoginForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Restores the exit button's normal image before the window starts to disappear.
        Cancel_SetImage()

    End Sub

    Private Sub Cancel_SetImage()
        CancelBox.BackgroundImage = Support.Xml.c.Templates.bbk
        CancelBox.Update()
    End Sub

    '* Fade out on close *'
    Private Sub LoginForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' AnimateClose blocks the UI thread until its fade loop finishes.
        Call AnimateClose()
    End Sub

    '* Fade In the box *'
    Private Sub FadeinTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FadeinTimer.Tick

        '* Go to Timer1 when fully visible *'
        If fadeValue = 100 Then
            ' At 100 the fade hands off to the slide-down. The highest opacity reached by the loop
            ' is 0.99, at fadeValue 99.
            FadeinTimer.Stop()
            Timer1.Start()
        Else
            '* Convert to Opacity *'
            Me.Opacity = fadeValue / 100
            Me.Update()
            ' One step per tick, so the fade takes 100 ticks of FadeinTimer's interval.
            fadeValue = fadeValue + 1
        End If

    End Sub

    '* Hide the Login box *'
    Public Sub AnimateClose()

        ' Counts from 100 down to 0 in steps of 2: 51 passes of 80 ms each, about 4.1 seconds,
        ' raising the window 102 pixels while fading it out.
        Dim i As Integer = 100

        Do
            Me.Opacity = i / 100
            Me.Top = Me.Top - 2
            ' Sleep blocks the UI thread, so the form handles no other messages during the close
            ' animation.
            Threading.Thread.Sleep(80)
            i = i + -2
        Loop While i >= 0

    End Sub

    '* Slide Down *'
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Needs an exact match with -1. This works because the slide starts at -108 and moves 1
        ' pixel per tick, reaching -1 after 107 ticks.
        If Me.Top = -1 Then
            Timer1.Stop()

            If Loadup = False Then

                '* Set Exit Button image *'
                CancelBox.BackgroundImage = Support.Xml.c.Templates.bbj
                ' Guards the image swap so that later slide-downs from Label3 hovers leave the
                ' exit button image alone.
                Loadup = True
            End If
        Else
            ' Moves 1 pixel per tick toward -1.
            Me.Top = Me.Top + 1
        End If

    End Sub

    '* Slide Up *'
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Stops exactly at the hidden starting position -108 set in LoginForm_Load.
        If Me.Top = -108 Then
            Timer2.Stop()
        Else
            Me.Top = Me.Top - 1
        End If
    End Sub

    '* Slide the box in or out on hover *'
    Private Sub Label3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.MouseEnter

        '* Go to Timer1 *'
        If Me.Top = -108 Then
            ' Stopping Timer2 first keeps the two slide timers from fighting over Top.
            Timer2.Stop()
            Timer1.Start()
        End If

        '* If logged in *'
        If emaildefault = True Then

            '* Go to Timer2 *'
            If Me.Top = -1 Then
                ' The slide-up only starts when the box is fully down at -1 and the user is logged
                ' in. Before login the box always stays down once shown.
                Timer1.Stop()
                Timer2.Start()
            End If
        End If
    End Sub

    '* Login Button *'
    Private Sub OkBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkBox.Click
        ' After a successful login, emaildefault stays True, so later clicks skip every check and
        ' only bring MainForm back.
        If emaildefault = True Then
            MainForm.Show()
        ElseIf emaildefault = False Then
            ' Uses Or, which evaluates both sides; either box holding "NULL" stops the login
            ' before any network call.
            If UsernameTextBox.Text = "NULL" Or PasswordTextBox.Text = "NULL" Then
                MsgBox("Error: Your information cannot be empty.", MsgBoxStyle.Critical, Nothing)
                Exit Sub
            End If

            '* Nothing when the check could not be made: no wrong login *'
            Dim signedIn As Object = CheckCredentials(UsernameTextBox.Text, PasswordTextBox.Text)
            If signedIn Is Nothing Then Exit Sub

            ' signedIn is an Object holding either False or ConvertAuth's Boolean, and is compared
            ' to True by late binding.
            If signedIn = True Then

                '* Check registration list (Nothing when it could not be read) *'
                Dim S As String = FetchPageText("http://pastebin.com/raw.php?i=LFEkwcGk")
                If S Is Nothing Then Exit Sub
                ' UserNLabel was just set by ConvertAuth to the typed username, so a list entry
                ' must look like "?name=". For example, "bob" matches "?bob=" but not "?bobby=".
                If S.Contains("?" + Me.UserNLabel.Text + "=") = False Then
                    MsgBox("Error: Login Not Accepted, Account do not match. Please Contact Rovan. #5", MsgBoxStyle.Exclamation, Nothing)
                    Me.Close()
                    Exit Sub
                Else

                    ' Counts every '?' in the fetched line, one per entry. For example,
                    ' "?ann=1?bob=2" gives I = 2, which is shown as the database count in
                    ' MainForm's title.
                    Dim n As String = "?"
                    Dim I As Integer
                    Dim st As String = S
                    For Each c As Char In st
                        If n.Contains(c) Then
                            I += 1
                        End If
                    Next
                    MainForm.Text = "Logged in (Version: " + My.Application.Info.Version.ToString() + ")(Database Count: " + CStr(I) + ")"

                End If
                ' Lets pending paint messages run, so the message boxes from ConvertAuth are
                ' cleared before the OK image changes.
                Application.DoEvents()

                '* Set OK BackgroundImage *'
                OkBox.BackgroundImage = Support.Xml.c.Templates.bbh

                '* Update BackgroundImage *'
                OkBox.Update()

                '* Hide Fail *'
                FailLabel.Visible = False

                '* Hide Panel *'
                Panel1.Visible = False

                '* Send Back Panel *'
                Panel1.SendToBack()
                ' Marks the session as logged in for OkBox_Click and Label3_MouseEnter.
                emaildefault = True

                '* Show main form *'
                MainForm.Show()
                Exit Sub
            End If

            ' Reached when ConvertAuth returned False. If it matched a rejecting code, it also set
            ' this flag, and no wrong login is counted.
            If tempauthperson = True Then
                MsgBox(GroupLabel.Text + "Account does not exist or not found.", MsgBoxStyle.Exclamation, Nothing)
                Exit Sub
            End If

            '* Login Status *'
            MsgBox("Login Details: Wrong.", MsgBoxStyle.Exclamation, Nothing)

            '* Count failed attempts *'
            Dim Sr As String = Me.FailLabel.Text + 1
            ' The new count is computed by adding 1 to the label text, which relies on FailLabel
            ' starting with numeric text. For example, "1" becomes 2.
            Me.FailLabel.Text = Sr

            ' Reacts only at exactly 2, 4 and 5 wrong logins. Counts 1 and 3 change the number and
            ' nothing else.
            If Me.FailLabel.Text = 2 Then
                Me.FailLabel.ForeColor = Color.Orange
                MsgBox("NOTICE: " + UsernameTextBox.Text + ", you have gotten 2 Login Wrongs. If you have another Wrong you will automatically be removed from the Mod Tool.", MsgBoxStyle.Information, Nothing)
                Dim ResetWrong = New Process
                ResetWrong.StartInfo.FileName = "http://www.modforum.example/forums/showthread.php?t=1000"
                ' Opens the page through the shell, so the default browser handles it.
                ResetWrong.Start()
            ElseIf Me.FailLabel.Text = 4 Then
                Me.FailLabel.ForeColor = Color.OrangeRed
                MsgBox("NOTICE: " + UsernameTextBox.Text + ", you have gotten 4 Login Wrongs. If you have another Wrong you will automatically be removed from the tool, and can only return again if the Developer takes off the Fail Safe. ", MsgBoxStyle.Information, Nothing)
            ElseIf Me.FailLabel.Text = 5 Then
                Me.FailLabel.ForeColor = Color.Red
                MsgBox("NOTICE: " + UsernameTextBox.Text + ", you have been ejected from the project, please speak to Rovan for more information. ", MsgBoxStyle.Critical, Nothing)
                Dim Boom = New Process
                Boom.StartInfo.FileName = "C:\Windows\system32\cmd.exe"
                ' Starts the system command shell, after which the End statement terminates the
                ' whole application.
                Boom.Start()
                End
            End If

            ' The counter label stays hidden until the first wrong login.
            If Me.FailLabel.Visible = False Then
                Me.FailLabel.Visible = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns an Object because it has three outcomes: True or False from ConvertAuth, False when
    ''' no usable line is found, or Nothing when any exception occurs.
    ''' </summary>
    Public Function CheckCredentials(ByVal user As String, ByVal pass As String) As Object

        ' Only the lowercase MD5 hex of the password is sent, never the typed text.
        pass = ComputeMd5Hash(pass)

        '* Check if account exists *'
        CheckCredentials = False
        ' The body is the username, then the hash twice. For example, user "bob" with password
        ' "abc" gives "?bob=900150983cd24fb0d6963f7d28e17f72&900150983cd24fb0d6963f7d28e17f72".
        Dim teststring As String = "?" + user + "=" + pass + "&" + pass
        Try
            '* Send request to this page to authenticate *'
            Dim lbl_urlString As System.Net.HttpWebRequest
            lbl_urlString = DirectCast(System.Net.WebRequest.Create("http://www.modforum.example/forums/xmltest.php"), System.Net.HttpWebRequest)

            lbl_urlString.Method = "POST"

            lbl_urlString.ContentType = "application/x-www-form-urlencoded"
            lbl_urlString.UserAgent = "MozquitoMe"
            ' Uses the UTF-8 byte count, which matches the UTF-8 that a StreamWriter writes by
            ' default, so the declared length equals the bytes actually sent.
            lbl_urlString.ContentLength = System.Text.Encoding.UTF8.GetByteCount(teststring)

            '* Send request to webpage *'
            Dim writer As New System.IO.StreamWriter(lbl_urlString.GetRequestStream())
            writer.Write(teststring)
            writer.Flush()
            ' Closing the writer closes the request stream, which must happen before GetResponse
            ' is called.
            writer.Close()

            '* Receive response *'
            Dim response As System.Net.HttpWebResponse = _
                DirectCast(lbl_urlString.GetResponse(), System.Net.HttpWebResponse)

            '* Read the Webpage *'
            Dim reader As New System.IO.StreamReader(response.GetResponseStream())

            Dim value As String = "authentication="
            Dim rline As String = ""
            '* Get Specific Line *'
            Do Until rline.Contains(value)
                ' Reads line by line until a line contains "authentication=".
                rline = reader.ReadLine
                If rline.Contains(value) Then
                    Exit Do
                End If
            Loop
            If rline.Contains(value) Then
                ' Takes the eighth piece after splitting on '>', then removes a fixed marker from
                ' it.
                rline = rline.Split(">")(7)
                rline = rline.Replace("?ĭɱ", "")
            End If

            '* Close Connections *'
            reader.Close()
            response.Close()

            '* Login *'
            If rline.Contains("&") Then
                ' Strips the "& " prefix, the typed username with its marker, and any "(", leaving
                ' only the group code for ConvertAuth.
                rline = rline.Replace("& " + Me.UsernameTextBox.Text + "-Ģȩ", "").Replace("(", "")
                CheckCredentials = ConvertAuth(rline)
            Else
                CheckCredentials = False
            End If

        Catch ex As System.Exception
            ' The error is shown here, and Nothing tells OkBox_Click to stop without counting a
            ' wrong login.
            MessageBox.Show(ex.Message, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            CheckCredentials = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Encodes the input as ASCII, so any non-ASCII character is hashed as '?'. Each of the 16 MD5
    ''' bytes becomes two lowercase hex digits, giving 32 characters; for example, "abc" gives
    ''' "900150983cd24fb0d6963f7d28e17f72".
    ''' </summary>
    Public Function ComputeMd5Hash(ByVal input As String) As String

        ' Use ASCII encoding to get bytes from input string.
        Dim ascii As New System.Text.ASCIIEncoding()
        Dim Hash As String = String.Empty
        Dim byteSourceText As Byte() = ascii.GetBytes(input)

        ' Create a cryptographic Service Provider to implement MD5 cryptographic hash algorithm.
        Dim md5Hasher As New System.Security.Cryptography.MD5CryptoServiceProvider()

        ' Compute and get hash result in byte.
        Dim byteHash As Byte() = md5Hasher.ComputeHash(byteSourceText)

        ' Get each byte of hash algorithm computation result and convert it to a hexadecimal string.
        Dim b As Byte
        For Each b In byteHash
            ' "x2" keeps leading zeros, so byte 5 becomes "05" and the hash length stays fixed.
            Hash += b.ToString("x2")
        Next

        Return Hash

    End Function

    '* Interpret the server's group code *'
    Private Function ConvertAuth(ByVal input As String) As Boolean

        ' The string is compared against numeric Case values, so the comparison is numeric. For
        ' example, "09" matches Case 9.
        Dim inp As String = input

        Select Case inp

            ' Codes 3, 17, 8, 14, 4 and 32 reject the login and set tempauthperson, which makes
            ' OkBox_Click show "account does not exist" instead of counting a wrong login.
            Case 3
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                MsgBox("Sequence Interrupted.. See Login")
                tempauthperson = True
                Return False
            Case 17
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                MsgBox("Sequence Interrupted.. See Login")
                tempauthperson = True
                Return False
            Case 8
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                MsgBox("Sequence Interrupted.. See Login")
                tempauthperson = True
                Return False
            Case 14
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                MsgBox("Sequence Interrupted.. See Login")
                tempauthperson = True
                Return False
            Case 4
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                MsgBox("Sequence Interrupted.. See Login")
                tempauthperson = True
                Return False
            Case 32
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                MsgBox("Sequence Interrupted.. See Login")
                tempauthperson = True
                Return False
            Case 9
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                ' Code 9 and the codes below it accept the login. Each one sets UserNLabel to the
                ' username, which OkBox_Click then looks up in the registration list.
                MsgBox("Thank you for Login in, " + Me.UsernameTextBox.Text)
                tempauthperson = False
                Return True
            Case 11
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                MsgBox("Hallo.. awhwl, " + Me.UsernameTextBox.Text)
                tempauthperson = False
                Return True
            Case 27
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                MsgBox("Hallo.. awhwl, " + Me.UsernameTextBox.Text)
                tempauthperson = False
                Return True
            Case 30
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                MsgBox("Hallo.. awhwl, " + Me.UsernameTextBox.Text)
                tempauthperson = False
                Return True
            Case 15
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                MsgBox("Hallo.. awhwl, " + Me.UsernameTextBox.Text)
                tempauthperson = False
                Return True
            Case 28
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                MsgBox("Hallo.. awhwl, " + Me.UsernameTextBox.Text)
                Return True
            Case 21
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                MsgBox("Hallo.. awhwl, " + Me.UsernameTextBox.Text)
                tempauthperson = False
                Return True
            Case 23
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                MsgBox("Hallo.. awhwl, " + Me.UsernameTextBox.Text)
                tempauthperson = False
                Return True
            Case 16
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                MsgBox("Hallo.. awhwl, " + Me.UsernameTextBox.Text)
                tempauthperson = False
                Return True
            Case 20
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                MsgBox("Hallo.. awhwl, " + Me.UsernameTextBox.Text)
                tempauthperson = False
                Return True
            Case 12
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                MsgBox("Hallo.. awhwl, " + Me.UsernameTextBox.Text)
                tempauthperson = False
                Return True
            Case 24
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                MsgBox("Hallo.. awhwl, " + Me.UsernameTextBox.Text)
                tempauthperson = False
                Return True
            Case 29
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                MsgBox("Hallo.. awhwl, " + Me.UsernameTextBox.Text)
                tempauthperson = False
                Return True
            Case 22
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                MsgBox("Hallo.. awhwl, " + Me.UsernameTextBox.Text)
                tempauthperson = False
                Return True
            Case 10
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                MsgBox("Hallo.. awhwl, " + Me.UsernameTextBox.Text)
                tempauthperson = False
                Return True
            Case 31
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                MsgBox("Hallo.. awhwl, " + Me.UsernameTextBox.Text)
                tempauthperson = False
                Return True
            Case 6
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                MsgBox("Hallo.. awhwl, " + Me.UsernameTextBox.Text)
                tempauthperson = False
                Return True
            Case 2
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                MsgBox("Hallo.. awhwl, " + Me.UsernameTextBox.Text)
                tempauthperson = False
                Return True
            Case 7
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                MsgBox("Hallo.. awhwl, " + Me.UsernameTextBox.Text)
                tempauthperson = False
                Return True
            Case 5
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                MsgBox("Hallo.. awhwl, " + Me.UsernameTextBox.Text)
                tempauthperson = False
                Return True
            Case 33
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                MsgBox("Hallo.. awhwl, " + Me.UsernameTextBox.Text)
                tempauthperson = False
                Return True
            Case 34
                GroupLabel.Text = ""
                UserNLabel.Text = Me.UsernameTextBox.Text
                MsgBox("Hallo.. awhwl, " + Me.UsernameTextBox.Text)
                tempauthperson = False
                Return True
            Case Else
                ' An unlisted code rejects the login without touching tempauthperson, so that flag
                ' keeps its value from any earlier attempt.
                Return False
        End Select
    End Function

    '* Register Button Code *'
    Private Sub RegisterMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RegisterMenuItem.Click
        ' The menu item opens the page through the shell's default handler.
        Dim RegisterPage = New Process
        RegisterPage.StartInfo.FileName = "http://www.modforum.example/forums/showthread.php?t=1000"
        RegisterPage.Start()
    End Sub

    '* Go to Home-site *'
    Private Sub HomeMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HomeMenuItem.Click

        Dim Site = New Process
        Site.StartInfo.FileName = "http://www.modforum.example/forums/showthread.php?t=1000"
        Site.Start()
    End Sub

    ''' <summary>
    ''' Has no Try block, so network and read errors go straight to the caller. Returns an empty
    ''' string when no line contains the key tag.
    ''' </summary>
    Public Function FetchTaggedValue(ByVal url As String, ByVal keyString As String) As String

        ' The tag to search for is "key", then the given key, then "#". For example, keyString "7"
        ' looks for "key7#".
        Dim data As String = "key" & keyString & "#"
        Dim marker As String = ""
        Dim line As String = ""
        Dim value As String = ""

        Dim request As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(url), System.Net.HttpWebRequest)
        Dim response As System.Net.HttpWebResponse = CType(request.GetResponse(), System.Net.HttpWebResponse)
        Dim reader As System.IO.StreamReader = New System.IO.StreamReader(response.GetResponseStream(), System.Text.Encoding.UTF8)

        ' Stops when the stream ends or once a value has been taken.
        While reader.EndOfStream = False

            line = reader.ReadLine()

            If line.Contains(data) Then

                line = ""
                While line.Contains(marker) = False
                    line = reader.ReadLine()
                End While

                If line.Contains(marker) Then

                    ' The value is taken from a line after the one holding the tag, then cleaned
                    ' of fixed fragments.
                    value = reader.ReadLine()
                    value = value.Replace("vŦɮ̼", "").Replace("8Ĭɣ̿", "").Replace("-", "")
                    value = value.Replace("", "").Replace("(ŭɰͮѮԣ", "")
                    value = value.Replace("", "").Replace("", "").Replace(":", "").TrimStart()
                    value = value.Replace("", "").Replace("", "")
                    value = value.Replace("'Ħȣ̿У", "").Replace("", "").Replace("", "").Replace("", "")
                    value = value.Replace(" Ŀ", "").Replace("#", "").Replace(">Ľ", "=")

                    Exit While
                End If
            End If

        End While

        ' Closes the reader before the response, on both the found and not-found paths.
        reader.Close()
        response.Close()

        Return value

    End Function

    ''' <summary>
    ''' Returns only the first line that contains "id=who", cleaned of fixed fragments, ':' and '-'.
    ''' On any error it shows a message and returns Nothing, which OkBox_Click treats as a reason to
    ''' stop without rejecting the user.
    ''' </summary>
    Public Function FetchPageText(ByVal url As String) As String

        Dim keyString As String = "id=who"
        Dim line As String = ""
        Dim data As String = ""

        Try
            Dim request As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(url), System.Net.HttpWebRequest)
            Dim response As System.Net.HttpWebResponse = CType(request.GetResponse(), System.Net.HttpWebResponse)
            Dim reader As System.IO.StreamReader = New System.IO.StreamReader(response.GetResponseStream(), System.Text.Encoding.UTF8)

            line = ""
            ' Reads until a line holding the key appears. Everything before it is discarded.
            While line.Contains(keyString) = False
                line = reader.ReadLine()
                If line.Contains(keyString) Then
                    Exit While
                End If
            End While

            ' Only this single line is kept, so the '?' count in OkBox_Click covers only the
            ' entries on it.
            data = line

            data = data.Replace("vŦɮ̼", "").Replace("8Ĭɣ̿", "").Replace("-", "")
            data = data.Replace("(ŭɰͮѮԣ", "")
            data = data.Replace(":", "").TrimStart()
            data = data.Replace("'Ħȣ̿У", "")
            data = data.Replace(" Ŀ", "").Replace("#", "").Replace(">Ľ", "=")

            reader.Close()
            response.Close()

        Catch ex As System.Exception
            ' Returning Nothing inside the Catch block skips the Return data below it.
            MessageBox.Show(ex.Message, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End Try

        Return data

    End Function

End Class
