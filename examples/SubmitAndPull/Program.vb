' Submits one AddPersonOtherID with a HoldResponse header through the WSE proxy, then pulls through
' the plain proxy each response held under that RetrievalCode, prints it and releases it.
' SubmitAndPull.exe RetrievalCode EFileID SubmittingAgencyORI PersonID PersonOtherID IDTypeCodeText
Module Program
    ''' <summary>
    ''' The proxy used for the submit is the WSE one, so the token and HoldResponse ride in its SOAP
    ''' headers.
    ''' </summary>
    Sub Main(args As String())
        Dim submitter As New PersonOtherIDService_3_1Wse()
        ' SendHashed sends a digest of the password rather than the text, and no token is added to
        ' the pull proxy below.
        submitter.RequestSoapContext.Security.Tokens.Add(New UsernameToken("SampleUserA", "password", PasswordOption.SendHashed))
        ' The response is held under the RetrievalCode in args(0) rather than returned, and the
        ' pull loop asks for that same code.
        submitter.HoldResponseValue = New HoldResponse With {.RetrievalCode = args(0)}
        Dim received = submitter.SubmitAddPersonOtherID(New AddPersonOtherID With {
            .schemaVersion = "3:1",
            .EFileID = New EFileIDType With {.ID = args(1)},
            .SubmittingAgencyORI = New SubmittingAgencyORIType With {.ID = args(2)},
            .Item = New PersonIDType With {.ID = args(3)},
            .PersonOtherID = New PersonOtherIDType With {.ID = args(4), .IDTypeCodeText = args(5)}})
        Console.WriteLine("MessageReceived: " & received)

        Dim puller As New PersonOtherIDService_3_1()
        ' Starting at 1 makes the loop pull at least once; after that, each reply's
        ' RemainingMessagesCount decides whether another pull follows.
        Dim remaining = 1
        While remaining > 0
            Dim reply = puller.PullHeldPersonOtherIDResponse(New PullRequest With {.schemaVersion = "3:1", .RetrievalCode = args(0)})
            remaining = reply.RemainingMessagesCount
            ' A reply without an Item means nothing is held under the code, so the loop stops
            ' whatever the count said.
            If reply.Item Is Nothing Then Exit While
            Console.WriteLine("EFileID " & puller.EFileIDValue.ID & ", SubmittingAgencyORI " & puller.SubmittingAgencyORIValue.ID)
            Dim response = CType(reply.Item, PullReplyAddPersonOtherIDResponse)
            ' Anything that is not AcceptedByCourt is taken as Rejected, and the CType below
            ' throws for any other Item type.
            Dim accepted = TryCast(response.Item, PullReplyAddPersonOtherIDResponseAcceptedByCourt)
            If accepted IsNot Nothing Then
                Console.WriteLine("AcceptedByCourt: PersonID " & CType(accepted.Item, PersonIDType).ID)
            Else
                For Each reason In CType(response.Item, PullReplyAddPersonOtherIDResponseRejected).ReasonText
                    Console.WriteLine("Rejected: " & reason.code & " " & reason.Value)
                Next
            End If
            puller.ReleaseHeldPersonOtherIDResponse(New ReleaseRequest With {.schemaVersion = "3:1", .MessageID = reply.MessageID})
        End While
    End Sub
End Module
