' What the tests share: the built programs, a run under mono as a user starts it, and the records
' service's stand-in on the port that the program's App.config names, new for each test.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Harness
    Friend Const ServiceUrl As String = "http://localhost:8080/"

    ' tests/bin/<configuration>/net48
    Private ReadOnly Output As New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c))

    Friend Function BuiltProgram(project As String, name As String) As String
        ' From tests/bin/<configuration>/net48, four Parents reach the folder above tests, and the
        ' same configuration is reused: under Debug, RecordsService gives
        ' <root>/stubs/RecordsService/bin/Debug/net48/RecordsService.exe.
        Return IO.Path.Combine(Output.Parent.Parent.Parent.Parent.FullName, project, "bin", Output.Parent.Name, "net48", name)
    End Function

    Friend Function TestProgram() As String
        Return IO.Path.Combine(Output.FullName, "SAMPLPOIXMLWSCLNT1.Tests.exe")
    End Function

    Friend Function Start(program As String, ParamArray args As String()) As Process
        ' Each argument is wrapped in double quotes, so one with spaces, or an empty one, reaches
        ' mono as a single argument.
        Return Process.Start(New ProcessStartInfo("mono", String.Join(" ", {program}.Concat(args).Select(Function(a) """" & a & """"))) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True,
            .WorkingDirectory = IO.Path.GetDirectoryName(program)})
    End Function

    Friend Function Run(program As String, ParamArray args As String()) As (ExitCode As Integer, Output As String)
        Dim started = Start(program, args)
        ' Standard error is read asynchronously while standard output is read here, so neither
        ' pipe can fill and stall the child while the other is drained.
        Dim errors = started.StandardError.ReadToEndAsync()
        Dim printed = started.StandardOutput.ReadToEnd()
        started.WaitForExit()
        ' The combined output is standard output followed by standard error, not interleaved.
        Return (started.ExitCode, printed & errors.Result)
    End Function

    Friend Function Submission(eFileID As String, personOtherID As String) As AddPersonOtherID
        Return New AddPersonOtherID With {
            .schemaVersion = "3:1",
            .EFileID = New EFileIDType With {.ID = eFileID},
            .SubmittingAgencyORI = New SubmittingAgencyORIType With {.ID = "MN069033A"},
            .Item = New PersonIDType With {.ID = "2297698"},
            .PersonOtherID = New PersonOtherIDType With {.ID = personOtherID, .IDTypeCodeText = "IDENT"}}
    End Function

    Friend Function Take(Of T)(items As Concurrent.BlockingCollection(Of T)) As T
        Dim item As T
        ' TryTake waits up to 20000 ms, so a missing line fails the test instead of hanging it.
        Assert.True(items.TryTake(item, 20000), "nothing came within 20 seconds")
        Return item
    End Function
End Module

Friend Class RecordsServiceStandIn
    Implements IDisposable

    ''' <summary>
    ''' Output waits in the redirected pipe until BeginOutputReadLine, so lines printed before the
    ''' handler is attached are not lost.
    ''' </summary>
    Private ReadOnly service As Process = Start(BuiltProgram("stubs/RecordsService", "RecordsService.exe"), ServiceUrl)
    Private ReadOnly lines As New Concurrent.BlockingCollection(Of String)

    Public Sub New()
        AddHandler service.OutputDataReceived, Sub(sender, e) If e.Data IsNot Nothing Then lines.Add(e.Data)
        service.BeginOutputReadLine()
        ' Waiting for the listening line means no test sends before the listener is up, and it
        ' consumes that line so NextLine yields request lines only.
        Assert.StartsWith("Records service stand-in listening", NextLine())
    End Sub

    Public Function NextLine() As String
        Return Take(lines)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        service.Kill()
        service.WaitForExit()
    End Sub
End Class
