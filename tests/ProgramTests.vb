' The program run under mono as a user starts it, against the records service's stand-in.
Public Class ProgramTests
    Implements IDisposable

    Private ReadOnly service As New RecordsServiceStandIn()
    Private ReadOnly program As String = BuiltProgram("SAMPLPOIXMLWSCLNT1/src", "SAMPLPOIXMLWSCLNT1.exe")
    Private ReadOnly client As New PersonOtherIDService_3_1() With {.Url = ServiceUrl}

    Public Sub Dispose() Implements IDisposable.Dispose
        service.Dispose()
    End Sub

    Private Function PullMyResponse() As PullReply
        ' This pull has no release, so the message stays held and its pulled count grows.
        Dim reply = client.PullHeldPersonOtherIDResponse(New PullRequest With {.RetrievalCode = "MyResponse"})
        service.NextLine()
        Return reply
    End Function

    <Fact>
    Public Sub Submit_HoldsAnAcceptedResponseSentAsSampleUserAToTheServiceActor()
        Dim run = Harness.Run(program, "SUBMIT")

        Assert.True(run.ExitCode = 0, run.Output)
        Assert.StartsWith("SubmitAddPersonOtherID user=SampleUserA (PasswordDigest) to=http://www.records-service.example/IS/02 ", service.NextLine())
        Dim response = CType(PullMyResponse().Item, PullReplyAddPersonOtherIDResponse)
        Assert.Equal("POITEST00002", response.EFileID.ID)
        Assert.Equal("2297698", CType(CType(response.Item, PullReplyAddPersonOtherIDResponseAcceptedByCourt).Item, PersonIDType).ID)
    End Sub

    <Fact>
    Public Sub NoArgument_PullsAndReleasesEveryHeldResponse()
        Harness.Run(program, "SUBMIT")
        Harness.Run(program, "SUBMIT")
        ' The two submit lines are consumed so that the four lines read next come from the run
        ' without arguments.
        service.NextLine()
        service.NextLine()

        Dim run = Harness.Run(program)

        Assert.True(run.ExitCode = 0, run.Output)
        Dim lines = Enumerable.Range(0, 4).Select(Function(i) service.NextLine()).ToArray()
        Assert.Equal(2, lines.Count(Function(line) line.EndsWith(": released")))
        ' Every request, pulls and releases alike, carries the hashed token.
        Assert.All(lines, Sub(line) Assert.Contains(" user=SampleUserA (PasswordDigest) ", line))
        Dim reply = PullMyResponse()
        Assert.Equal(0, reply.RemainingMessagesCount)
        Assert.Null(reply.Item)
    End Sub

    <Fact>
    Public Sub NoArgument_EndsOnAMessagePulledThreeTimes()
        Harness.Run(program, "SUBMIT")
        service.NextLine()
        ' Two pulls here make the program's own pull the third of the same held message.
        PullMyResponse()
        PullMyResponse()

        Dim run = Harness.Run(program)

        Assert.NotEqual(0, run.ExitCode)
        Assert.Contains("Message pulled 3 tiems", run.Output)
    End Sub
End Class
