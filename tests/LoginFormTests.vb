Public Class LoginFormTests

    ''' <summary>A listed user signs in: the forum page lets the group in, the registration list holds
    ''' the user, and MainForm opens with the list's count in its title.</summary>
    <Fact>
    Public Sub ListedUserIsSignedInAndMainFormShowsTheDatabaseCount()
        WithStandIn(Sub(form)
                        form.Controls.Find("UsernameTextBox", True)(0).Text = "tester"
                        form.Controls.Find("PasswordTextBox", True)(0).Text = "letmein"
                        Run(form, "OkBox_Click", Nothing, EventArgs.Empty)
                        Dim main = App.Forms.My.MyProject.Forms.MainForm
                        Assert.True(main.Visible)
                        Assert.Contains("(Database Count: 2)", main.Text)
                        main.Close()
                    End Sub)
    End Sub

    ''' <summary>A wrong password is refused and FailLabel counts the attempt
    ''' (it starts at 1, so the first wrong one shows 2 and the forum's notice).</summary>
    <Fact>
    Public Sub WrongPasswordIsRefusedAndCounted()
        WithStandIn(Sub(form)
                        form.Controls.Find("UsernameTextBox", True)(0).Text = "tester"
                        form.Controls.Find("PasswordTextBox", True)(0).Text = "wrong"
                        Try
                            Run(form, "OkBox_Click", Nothing, EventArgs.Empty)
                        Catch ex As ComponentModel.Win32Exception
                            ' The notice then opens the forum's page, which no browser here can show.
                        End Try
                        Assert.Equal("2", form.Controls.Find("Fail", True)(0).Text)
                    End Sub)
    End Sub

    ''' <summary>ConvertAuth lets in exactly the forum groups its table accepts.</summary>
    <Fact>
    Public Sub ConvertAuthAcceptsAndRefusesTheGroupCodes()
        Dim accepted = New Integer() {2, 5, 6, 7, 9, 10, 11, 12, 15, 16, 20, 21, 22, 23, 24, 27, 28, 29, 30, 31, 33, 34}
        WithBoxCloser(Of App.Forms.LoginForm)(Sub(form)
                          For code = 0 To 35
                              Assert.Equal(accepted.Contains(code), CBool(Run(form, "ConvertAuth", CStr(code))))
                          Next
                      End Sub)
    End Sub

    ''' <summary>A user the forum lets in is signed in only with the registration list's yes: where the list
    ''' lacks the user, the bar says so and closes; where the list can't be reached, the bar reports it
    ''' and stays for another try, with no wrong login counted. MainForm opens in neither case.</summary>
    <Fact>
    Public Sub UserMissingFromOrCutOffFromTheRegistrationListIsNotSignedIn()
        Dim others = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(others, {"other secret 3"})
        Dim listPort As Integer
        Dim list = StartStandIn("""" & others & """", listPort)
        Dim signIn = Sub(form As App.Forms.LoginForm)
                         form.Controls.Find("UsernameTextBox", True)(0).Text = "tester"
                         form.Controls.Find("PasswordTextBox", True)(0).Text = "letmein"
                         Run(form, "OkBox_Click", Nothing, EventArgs.Empty)
                         Dim main = App.Forms.My.MyProject.Forms.MainForm
                         Dim shown = main.Visible
                         main.Close()
                         Assert.False(shown)
                         Assert.False(CBool(GetMember(form, "emaildefault")))
                     End Sub
        Try
            ' A second stand-in serves the list, without tester.
            WithStandIn(Sub(form)
                            signIn(form)
                            Assert.True(form.IsDisposed)
                        End Sub, listPort)
            ' Then nothing answers on the list's port.
            list.Kill()
            list.WaitForExit()
            WithStandIn(Sub(form)
                            signIn(form)
                            Assert.False(form.IsDisposed)
                            Assert.Equal("1", form.Controls.Find("Fail", True)(0).Text)
                        End Sub, listPort)
        Finally
            If Not list.HasExited Then list.Kill()
            IO.File.Delete(others)
        End Try
    End Sub

    ''' <summary>Runs a test as WithBoxCloser does, with the sign-in stand-in (stubs/SignInStandIn) on a free
    ''' port as the web proxy; the registration list's requests go to listPort where one is given.</summary>
    Private Shared Sub WithStandIn(ByVal test As Action(Of App.Forms.LoginForm), Optional ByVal listPort As Integer = 0)
        Dim users = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(users, {"tester letmein 9", "other secret 3"})
        Dim port As Integer
        Dim standIn = StartStandIn("""" & users & """", port)
        Dim proxy = Net.WebRequest.DefaultWebProxy
        Try
            Net.WebRequest.DefaultWebProxy = New StandInProxy(port, If(listPort = 0, port, listPort))
            WithBoxCloser(test)
        Finally
            Net.WebRequest.DefaultWebProxy = proxy
            standIn.Kill()
            IO.File.Delete(users)
        End Try
    End Sub

    ''' <summary>Sends the registration list's requests (pastebin.com) to one port and the others to another.</summary>
    Private Class StandInProxy
        Implements Net.IWebProxy
        Private ReadOnly port, listPort As Integer
        Public Sub New(ByVal port As Integer, ByVal listPort As Integer)
            Me.port = port
            Me.listPort = listPort
        End Sub
        Public Function GetProxy(ByVal destination As Uri) As Uri Implements Net.IWebProxy.GetProxy
            Return New Uri("http://127.0.0.1:" & If(destination.Host = "pastebin.com", listPort, port) & "/")
        End Function
        Public Function IsBypassed(ByVal host As Uri) As Boolean Implements Net.IWebProxy.IsBypassed
            Return False
        End Function
        Public Property Credentials As Net.ICredentials Implements Net.IWebProxy.Credentials
    End Class

End Class
