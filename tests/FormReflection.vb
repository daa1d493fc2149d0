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

End Module
