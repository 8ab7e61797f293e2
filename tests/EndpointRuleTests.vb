' The endpoint rule that both proxies of the library share, in a program whose config names a local
' endpoint (see EndpointRuleProgram).
Public Class EndpointRuleTests
    Private Const ConfiguredUrl As String = "http://localhost:8080/deve/webservices/courtsis_02/PersonOtherIDService_3_1.asmx"

    ''' <summary>
    ''' Expected second lines: a remote host stays False, a caller's True is kept, localhost on port
    ''' 80 gives False and LOCALHOST on 9090 gives True.
    ''' </summary>
    <Theory>
    <InlineData("automatic", "http://records.example/PersonOtherIDService_3_1.asmx", "False False")>
    <InlineData("caller", "http://records.example/PersonOtherIDService_3_1.asmx", "True True")>
    <InlineData("automatic", "http://localhost:80/PersonOtherIDService_3_1.asmx", "False False")>
    <InlineData("automatic", "http://LOCALHOST:9090/PersonOtherIDService_3_1.asmx", "True True")>
    Public Sub UrlFromTheSettingAndDefaultCredentialsForALocalEndpoint(credentials As String, newUrl As String, expected As String)
        ' The test assembly's own exe runs, so the setting is read from its App.config.
        Dim run = Harness.Run(TestProgram(), credentials, newUrl)

        Assert.True(run.ExitCode = 0, run.Output)
        Dim lines = run.Output.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        ' Both proxies start with the configured Url and UseDefaultCredentials already True.
        Assert.Equal(ConfiguredUrl & " True " & ConfiguredUrl & " True", lines(0))
        Assert.Equal(expected, lines(1))
    End Sub
End Class
