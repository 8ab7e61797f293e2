' A stand-in for the records service (binding PersonOtherIDService_3_1Soap), which isn't here. It
' listens on the prefix given as its argument, answers the three SOAP 1.1 operations from the
' responses that it holds in memory, and prints one line for each request, with the user and the
' form of its password.
Module RecordsService
    Private ReadOnly Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    Private ReadOnly Court As XNamespace = "http://www.courts.state.mn.us/CourtXML/3"
    Private ReadOnly Wsse As XNamespace = "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-secext-1.0.xsd"
    Private ReadOnly Wsa As XNamespace = "http://schemas.xmlsoap.org/ws/2004/08/addressing"
    Private Const ActionPrefix As String = "http://www.courts.state.mn.us/IS/02/"

    Private ReadOnly RequestElements As New Dictionary(Of String, String) From {
        {"SubmitAddPersonOtherID", "AddPersonOtherID"},
        {"PullHeldPersonOtherIDResponse", "PullRequest"},
        {"ReleaseHeldPersonOtherIDResponse", "ReleaseRequest"}}

    Private Class HeldMessage
        Public RetrievalCode As String
        Public MessageID As String
        Public PulledCount As Integer
        Public Response As XElement
    End Class

    Private ReadOnly held As New List(Of HeldMessage)

    Sub Main(args As String())
        Dim listener As New HttpListener()
        listener.Prefixes.Add(If(args.Length > 0, args(0), "http://localhost:8080/"))
        listener.Start()
        Console.WriteLine("Records service stand-in listening on " & listener.Prefixes.First())
        Do
            Answer(listener.GetContext())
        Loop
    End Sub

    Private Sub Answer(context As HttpListenerContext)
        Dim request = XDocument.Load(context.Request.InputStream).Root
        Dim header = request.Element(Soap + "Header")
        Dim action = If(context.Request.Headers("SOAPAction"), "").Trim(""""c)
        Dim operation = If(action.StartsWith(ActionPrefix), action.Substring(ActionPrefix.Length), action)
        Dim user = If(header?.Descendants(Wsse + "Username").FirstOrDefault()?.Value, "none")
        Dim passwordType = header?.Descendants(Wsse + "Password").FirstOrDefault()?.Attribute("Type")?.Value
        If passwordType IsNot Nothing Then user &= " (" & passwordType.Substring(passwordType.IndexOf("#"c) + 1) & ")"
        Dim [to] = If(header?.Element(Wsa + "To")?.Value, "none")
        Dim replyHeaders As New List(Of XElement)
        Dim outcome As String = Nothing
        Dim reply As XElement = Nothing
        Dim elementName As String = Nothing
        Dim operationElement As XElement = Nothing
        If action.StartsWith(ActionPrefix) AndAlso RequestElements.TryGetValue(operation, elementName) Then
            operationElement = request.Element(Soap + "Body")?.Element(Court + elementName)
        End If
        If operationElement Is Nothing Then
            outcome = If(elementName Is Nothing, "unknown SOAPAction " & action, "no " & elementName & " in the body")
            reply = <soap:Fault xmlns:soap="http://schemas.xmlsoap.org/soap/envelope/">
                        <faultcode>soap:Client</faultcode>
                        <faultstring>The records service could not answer: <%= outcome %></faultstring>
                        <detail/>
                    </soap:Fault>
            context.Response.StatusCode = 500
        ElseIf elementName = "AddPersonOtherID" Then
            reply = Submit(header, operationElement, outcome)
        ElseIf elementName = "PullRequest" Then
            reply = Pull(operationElement, replyHeaders, outcome)
        Else
            reply = Release(operationElement, outcome)
        End If
        Console.WriteLine(operation & " user=" & user & " to=" & [to] & " " & outcome)

        Dim envelope = <soap:Envelope xmlns:soap="http://schemas.xmlsoap.org/soap/envelope/">
                           <%= If(replyHeaders.Count = 0, Nothing, New XElement(Soap + "Header", replyHeaders)) %>
                           <soap:Body><%= reply %></soap:Body>
                       </soap:Envelope>
        Dim bytes = Encoding.UTF8.GetBytes(envelope.ToString(SaveOptions.DisableFormatting))
        context.Response.ContentType = "text/xml; charset=utf-8"
        context.Response.ContentLength64 = bytes.Length
        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
        context.Response.Close()
    End Sub

    Private Function IDOf(parent As XElement, name As String) As String
        Return parent.Element(Court + name)?.Element(Court + "ID")?.Value
    End Function

    Private Function Submit(header As XElement, request As XElement, ByRef outcome As String) As XElement
        Dim eFileID = IDOf(request, "EFileID")
        Dim submittingAgencyORI = IDOf(request, "SubmittingAgencyORI")
        Dim person = If(request.Element(Court + "PersonID"), request.Element(Court + "PartyKey"))
        Dim personOtherID = IDOf(request, "PersonOtherID")
        Dim decision As XElement
        If String.IsNullOrEmpty(personOtherID) Then
            decision = <Rejected xmlns="http://www.courts.state.mn.us/CourtXML/3">
                           <ReasonText code="NOPERSONOTHERID">The PersonOtherID has no ID.</ReasonText>
                       </Rejected>
        Else
            decision = <AcceptedByCourt xmlns="http://www.courts.state.mn.us/CourtXML/3"><%= person %></AcceptedByCourt>
        End If
        Dim response = <AddPersonOtherIDResponse xmlns="http://www.courts.state.mn.us/CourtXML/3">
                           <EFileID><ID><%= eFileID %></ID></EFileID>
                           <SubmittingAgencyORI><ID><%= submittingAgencyORI %></ID></SubmittingAgencyORI>
                           <%= decision %>
                       </AddPersonOtherIDResponse>
        Dim received = Not String.IsNullOrEmpty(eFileID)
        Dim retrievalCode = header?.Element(Court + "HoldResponse")?.Element(Court + "RetrievalCode")?.Value
        outcome = "EFileID=" & eFileID & " SubmittingAgencyORI=" & submittingAgencyORI & " person=" & person?.Element(Court + "ID")?.Value &
            " PersonOtherID=" & personOtherID & ": "
        If Not received Then
            outcome &= "not received, the submission has no EFileID"
        ElseIf retrievalCode IsNot Nothing Then
            Dim message As New HeldMessage With {.RetrievalCode = retrievalCode, .MessageID = "urn:uuid:" & Guid.NewGuid().ToString(), .Response = response}
            held.Add(message)
            outcome &= decision.Name.LocalName & ", held under " & retrievalCode & " as " & message.MessageID
        Else
            outcome &= decision.Name.LocalName & ", not held, for " & If(header?.Element(Wsa + "ReplyTo")?.Element(Wsa + "Address")?.Value, "no ReplyTo")
        End If
        Return <MessageReceived xmlns="http://www.courts.state.mn.us/IS/02/"><%= received %></MessageReceived>
    End Function

    Private Function Pull(request As XElement, replyHeaders As List(Of XElement), ByRef outcome As String) As XElement
        Dim retrievalCode = request.Element(Court + "RetrievalCode")?.Value
        Dim messages = held.Where(Function(m) m.RetrievalCode = retrievalCode).ToList()
        If messages.Count = 0 Then
            outcome = "RetrievalCode=" & retrievalCode & ": nothing held"
            Return <PullReply xmlns="http://www.courts.state.mn.us/CourtXML/3">
                       <RetrievalCode><%= retrievalCode %></RetrievalCode>
                       <RemainingMessagesCount>0</RemainingMessagesCount>
                   </PullReply>
        End If
        Dim message = messages(0)
        message.PulledCount += 1
        replyHeaders.Add(New XElement(message.Response.Element(Court + "EFileID")))
        replyHeaders.Add(New XElement(message.Response.Element(Court + "SubmittingAgencyORI")))
        outcome = "RetrievalCode=" & retrievalCode & ": pulled " & message.MessageID & " (pull " & message.PulledCount & "), " &
            (messages.Count - 1) & " more held"
        Return <PullReply xmlns="http://www.courts.state.mn.us/CourtXML/3">
                   <RetrievalCode><%= retrievalCode %></RetrievalCode>
                   <RemainingMessagesCount><%= messages.Count - 1 %></RemainingMessagesCount>
                   <MessageID><%= message.MessageID %></MessageID>
                   <MessagePulledCount><%= message.PulledCount %></MessagePulledCount>
                   <%= message.Response %>
               </PullReply>
    End Function

    Private Function Release(request As XElement, ByRef outcome As String) As XElement
        Dim messageID = request.Element(Court + "MessageID")?.Value
        Dim message = held.FirstOrDefault(Function(m) m.MessageID = messageID)
        held.Remove(message)
        outcome = "MessageID=" & messageID & ": " & If(message Is Nothing, "not held", "released")
        Return <ReleaseReply xmlns="http://www.courts.state.mn.us/CourtXML/3">
                   <MessageID><%= messageID %></MessageID>
                   <MessageReleased><%= message IsNot Nothing %></MessageReleased>
               </ReleaseReply>
    End Function
End Module
