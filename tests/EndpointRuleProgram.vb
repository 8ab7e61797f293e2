' Started under mono by EndpointRuleTests: Mono reads the library's WebServiceUrl setting only from the
' config of a running program, here this one's App.config. It prints each proxy's Url and
' UseDefaultCredentials as constructed, then UseDefaultCredentials once Url is set to args(1), with
' UseDefaultCredentials set to True by the caller before when args(0) is "caller".
Module EndpointRuleProgram
    Sub Main(args As String())
        Dim plain As New PersonOtherIDService_3_1()
        Dim wse As New PersonOtherIDService_3_1Wse()
        Console.WriteLine(plain.Url & " " & plain.UseDefaultCredentials & " " & wse.Url & " " & wse.UseDefaultCredentials)
        If args(0) = "caller" Then
            plain.UseDefaultCredentials = True
            wse.UseDefaultCredentials = True
        End If
        plain.Url = args(1)
        wse.Url = args(1)
        Console.WriteLine(plain.UseDefaultCredentials & " " & wse.UseDefaultCredentials)
    End Sub
End Module
