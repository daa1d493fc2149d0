''' <summary>Reaches a form's private handlers, fields and mode properties, as the tests drive the program's own code.</summary>
Friend Module FormReflection

    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>Calls a method of the form; what it throws comes out as itself.</summary>
    Friend Function Run(ByVal form As Object, ByVal name As String, ByVal ParamArray args As Object()) As Object
        Try
            Return form.GetType().GetMethod(name, Flags).Invoke(form, args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    ''' <summary>Sets a field or property of the form, as the open commands set it.</summary>
    Friend Sub SetMember(ByVal form As Object, ByVal name As String, ByVal value As Object)
        Dim field = form.GetType().GetField(name, Flags)
        If field IsNot Nothing Then
            field.SetValue(form, value)
        Else
            form.GetType().GetProperty(name, Flags).SetValue(form, value)
        End If
    End Sub

    Friend Function GetMember(ByVal form As Object, ByVal name As String) As Object
        Return form.GetType().GetField(name, Flags).GetValue(form)
    End Function

    ''' <summary>Runs a test on a new form, closing each message box it shows.</summary>
    Friend Sub WithBoxCloser(Of T As {Form, New})(ByVal test As Action(Of T))
        Dim boxCloser As New Timer With {.Interval = 50}
        AddHandler boxCloser.Tick, Sub()
                                       For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                           box.Close()
                                       Next
                                   End Sub
        Dim form As New T()
        Try
            boxCloser.Start()
            test(form)
        Finally
            boxCloser.Dispose()
            form.Dispose()
        End Try
    End Sub

    ''' <summary>Starts the sign-in stand-in (stubs/SignInStandIn, built beside the tests) on a free port
    ''' with the files it is given, and returns once it listens.</summary>
    Friend Function StartStandIn(ByVal files As String, ByRef port As Integer) As Process
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        port = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        Dim exe = Path.Combine(Path.GetDirectoryName(GetType(FormReflection).Assembly.Location), "SignInStandIn.exe")
        Dim standIn = Process.Start(New ProcessStartInfo("mono", """" & exe & """ " & port & " " & files) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        standIn.StandardOutput.ReadLine()
        Return standIn
    End Function

    ''' <summary>Where the window is a file dialog's, types the path into it and opens it.</summary>
    Friend Function AnswerFileDialog(ByVal window As Form, ByVal path As String) As Boolean
        Const Hidden = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim dialog = TryCast(window.GetType().GetField("owner", Hidden)?.GetValue(window), FileDialog)
        If dialog Is Nothing Then Return False
        CType(GetType(FileDialog).GetField("fileNameComboBox", Hidden).GetValue(dialog), ComboBox).Text = path
        CType(GetType(FileDialog).GetField("openSaveButton", Hidden).GetValue(dialog), Button).PerformClick()
        Return True
    End Function

End Module
