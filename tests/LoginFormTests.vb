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

    ''' <summary>Runs a test as WithBoxCloser does, with the sign-in stand-in (stubs/SignInStandIn) on a free
    ''' port as the web proxy.</summary>
    Private Shared Sub WithStandIn(ByVal test As Action(Of App.Forms.LoginForm))
        Dim users = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(users, {"tester letmein 9", "other secret 3"})
        Dim port As Integer
        Dim standIn = StartStandIn("""" & users & """", port)
        Dim proxy = Net.WebRequest.DefaultWebProxy
        Try
            Net.WebRequest.DefaultWebProxy = New Net.WebProxy("127.0.0.1", port)
            WithBoxCloser(test)
        Finally
            Net.WebRequest.DefaultWebProxy = proxy
            standIn.Kill()
            IO.File.Delete(users)
        End Try
    End Sub

End Class
