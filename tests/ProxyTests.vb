' The library's proxies against the records service's stand-in.
Public Class ProxyTests
    Implements IDisposable

    Private ReadOnly service As New RecordsServiceStandIn()
    Private ReadOnly plain As New PersonOtherIDService_3_1() With {.Url = ServiceUrl}
    ' Where nothing listens: a WSE call gets through only by its Destination's via.
    Private ReadOnly wse As New PersonOtherIDService_3_1Wse() With {.Url = "http://localhost:9/"}

    Public Sub Dispose() Implements IDisposable.Dispose
        service.Dispose()
    End Sub

    <Fact>
    Public Sub WseProxy_SendsTheRequestContextAndReadsThePulledHeaders()
        wse.RequestSoapContext.Security.Tokens.Add(New UsernameToken("SampleUserB", "secret", PasswordOption.SendPlainText))
        wse.RequestSoapContext.Addressing.Destination = New EndpointReference(New Uri("urn:records:actor"), New Uri(ServiceUrl))
        wse.HoldResponseValue = New HoldResponse With {.RetrievalCode = "WseCode"}

        Assert.True(wse.SubmitAddPersonOtherID(Submission("POITEST00010", "test10")))
        ' to= is the Destination's address, as taken from the wsa:To header.
        Assert.StartsWith("SubmitAddPersonOtherID user=SampleUserB (PasswordText) to=urn:records:actor EFileID=POITEST00010 ", service.NextLine())
        Dim reply = wse.PullHeldPersonOtherIDResponse(New PullRequest With {.RetrievalCode = "WseCode"})
        Assert.Equal("POITEST00010", wse.EFileIDValue.ID)
        Assert.Equal("MN069033A", wse.SubmittingAgencyORIValue.ID)
        Assert.Equal(1, reply.MessagePulledCount)
        Assert.True(wse.ReleaseHeldPersonOtherIDResponse(New ReleaseRequest With {.MessageID = reply.MessageID}).MessageReleased)
    End Sub

    <Fact>
    Public Sub PlainProxy_SubmitsPullsAndReleases()
        plain.HoldResponseValue = New HoldResponse With {.RetrievalCode = "PlainCode"}

        Assert.True(plain.SubmitAddPersonOtherID(Submission("POITEST00011", "test11")))
        Dim reply = plain.PullHeldPersonOtherIDResponse(New PullRequest With {.RetrievalCode = "PlainCode"})
        Assert.Equal("POITEST00011", plain.EFileIDValue.ID)
        Dim accepted = CType(CType(reply.Item, PullReplyAddPersonOtherIDResponse).Item, PullReplyAddPersonOtherIDResponseAcceptedByCourt)
        Assert.Equal("2297698", CType(accepted.Item, PersonIDType).ID)
        Assert.True(plain.ReleaseHeldPersonOtherIDResponse(New ReleaseRequest With {.MessageID = reply.MessageID}).MessageReleased)
        ' Once released, nothing is held under PlainCode, so the reply carries no Item.
        Assert.Null(plain.PullHeldPersonOtherIDResponse(New PullRequest With {.RetrievalCode = "PlainCode"}).Item)
    End Sub

    <Fact>
    Public Sub AsyncForms_ReportThroughTheirCompletedEvents()
        wse.RequestSoapContext.Addressing.Destination = New EndpointReference(New Uri("urn:records:actor"), New Uri(ServiceUrl))
        wse.HoldResponseValue = New HoldResponse With {.RetrievalCode = "AsyncCode"}
        ' One collection takes all three completed events, so each call waits for its own event
        ' before the next starts, whatever thread raises it.
        Dim completed As New Concurrent.BlockingCollection(Of AsyncCompletedEventArgs)
        AddHandler wse.SubmitAddPersonOtherIDCompleted, Sub(sender, e) completed.Add(e)
        AddHandler wse.PullHeldPersonOtherIDResponseCompleted, Sub(sender, e) completed.Add(e)
        AddHandler wse.ReleaseHeldPersonOtherIDResponseCompleted, Sub(sender, e) completed.Add(e)

        wse.SubmitAddPersonOtherIDAsync(Submission("POITEST00012", "test12"), "submit")
        Dim submitted = CType(Take(completed), SubmitAddPersonOtherIDCompletedEventArgs)
        ' The user state given to the Async call comes back in the event args.
        Assert.Equal("submit", submitted.UserState)
        Assert.True(submitted.Result)
        wse.PullHeldPersonOtherIDResponseAsync(New PullRequest With {.RetrievalCode = "AsyncCode"})
        Dim reply = CType(Take(completed), PullHeldPersonOtherIDResponseCompletedEventArgs).Result
        Assert.Equal("POITEST00012", wse.EFileIDValue.ID)
        wse.ReleaseHeldPersonOtherIDResponseAsync(New ReleaseRequest With {.MessageID = reply.MessageID})
        Assert.True(CType(Take(completed), ReleaseHeldPersonOtherIDResponseCompletedEventArgs).Result.MessageReleased)
    End Sub

    <Fact>
    Public Sub CancelAsync_EndsTheCallStartedWithThatUserState()
        ' Port 0 lets the system pick a free port, and this listener accepts but never replies, so
        ' the pull stays pending until cancelled.
        Dim silent As New TcpListener(Net.IPAddress.Loopback, 0)
        silent.Start()
        plain.Url = "http://localhost:" & CType(silent.LocalEndpoint, Net.IPEndPoint).Port & "/"
        Dim completed As New Concurrent.BlockingCollection(Of AsyncCompletedEventArgs)
        AddHandler plain.PullHeldPersonOtherIDResponseCompleted, Sub(sender, e) completed.Add(e)

        plain.PullHeldPersonOtherIDResponseAsync(New PullRequest With {.RetrievalCode = "Silent"}, "pull")
        ' Waiting for the connection ensures the request is in flight before CancelAsync.
        silent.AcceptTcpClient()
        ' CancelAsync picks the pending call by its user state, here "pull".
        plain.CancelAsync("pull")

        Dim cancelled = Take(completed)
        silent.Stop()
        Assert.True(cancelled.Cancelled)
        Assert.Equal("pull", cancelled.UserState)
    End Sub

    <Fact>
    Public Sub Rejections_UnknownReleases_AndFaults()
        plain.HoldResponseValue = New HoldResponse With {.RetrievalCode = "RejectCode"}
        ' An empty PersonOtherID is rejected, but the EFileID is present, so the response is still
        ' held under RejectCode.
        plain.SubmitAddPersonOtherID(Submission("POITEST00013", ""))
        Dim response = CType(plain.PullHeldPersonOtherIDResponse(New PullRequest With {.RetrievalCode = "RejectCode"}).Item, PullReplyAddPersonOtherIDResponse)
        Dim reason = CType(response.Item, PullReplyAddPersonOtherIDResponseRejected).ReasonText.Single()
        Assert.Equal("NOPERSONOTHERID", reason.code)
        Assert.Equal("The PersonOtherID has no ID.", reason.Value)

        Dim release = plain.ReleaseHeldPersonOtherIDResponse(New ReleaseRequest With {.MessageID = "urn:uuid:00000000-0000-0000-0000-000000000000"})
        ' Releasing a MessageID that no held message has gives False, not a fault.
        Assert.False(release.MessageReleased)

        Dim fault = Assert.Throws(Of SoapException)(Function() plain.SubmitAddPersonOtherID(Nothing))
        Assert.Contains("no AddPersonOtherID", fault.Message)
        Dim completed As New Concurrent.BlockingCollection(Of AsyncCompletedEventArgs)
        AddHandler plain.ReleaseHeldPersonOtherIDResponseCompleted, Sub(sender, e) completed.Add(e)
        plain.ReleaseHeldPersonOtherIDResponseAsync(Nothing)
        ' The async form does not throw, and the fault arrives in the completed event's Error
        ' instead.
        Assert.IsType(Of SoapException)(Take(completed).Error)
    End Sub
End Class
