Imports Microsoft.Web.Services3
Imports Microsoft.Web.Services3.Addressing
Imports Microsoft.Web.Services3.Security.Tokens

Module MainModule
  ''' <summary>
  ''' Each of the three service calls below sends these as a WS-Security UsernameToken;
  ''' PasswordOption.SendHashed sends the password as a digest.
  ''' </summary>
  Private Const USER_NAME As String = "SampleUserA"
  Private Const PASSWORD As String = "password"
  Private ReadOnly SERVICE_URL As String = My.Settings.ServiceUrl
  Private Const SERVICE_SOAP_ACTOR As String = "http://www.records-service.example/IS/02"

  <STAThread()> _
  Sub Main()
    ' Only the exact command-line text "SUBMIT" sends a submission, with responses held. Any other
    ' text, including none, pulls held responses.
    If Command() = "SUBMIT" Then
      Submit(False)
    Else
      PullResponses()
    End If
  End Sub

  ''' <summary>
  ''' Fills in an AddPersonOtherID request, attaches the token and destination, and sends it. A
  ''' False return or an exception is shown in a message box and not rethrown.
  ''' </summary>
  Public Sub Submit(ablnPushResponses As Boolean)
    Dim objService As New PersonOtherIDService.PersonOtherIDService_3_1Wse()
    Dim objSoapContext As SoapContext
    Dim objAddPersonOtherID As PersonOtherIDService.AddPersonOtherID
    Dim objUsernameToken As New UsernameToken(USER_NAME, PASSWORD, PasswordOption.SendHashed)
    Dim objEndpointReference As EndpointReference
    Dim objHoldResponse As PersonOtherIDService.HoldResponse

    ' The token and addressing headers are set on this proxy's request context, so they apply to
    ' the later call on the same proxy.
    objSoapContext = objService.RequestSoapContext()
    objSoapContext.Security.Tokens.Add(objUsernameToken)
    ' True asks for the reply at a ReplyTo address. False attaches a HoldResponse header whose
    ' retrieval code must match the one PullResponses sends, so the response can be pulled later.
    If ablnPushResponses Then
      objSoapContext.Addressing.ReplyTo = New ReplyTo(New Uri("wmq:SOMEQUEUE@SOMEQUEUEUMANAGER"))
    Else
      objHoldResponse = New PersonOtherIDService.HoldResponse()
      objHoldResponse.RetrievalCode = "MyResponse"
      objService.HoldResponseValue = objHoldResponse
    End If

    objAddPersonOtherID = New PersonOtherIDService.AddPersonOtherID()
    objAddPersonOtherID.schemaVersion = "3:1"
    objAddPersonOtherID.EFileID = New PersonOtherIDService.EFileIDType()
    objAddPersonOtherID.EFileID.ID = "POITEST00002"
    objAddPersonOtherID.SubmittingAgencyORI = New PersonOtherIDService.SubmittingAgencyORIType()
    objAddPersonOtherID.SubmittingAgencyORI.ID = "MN069033A"
    Dim objPersonID As New PersonOtherIDService.PersonIDType()
    objAddPersonOtherID.Item = objPersonID
    objPersonID.ID = "2297698"
    Dim objPersonOtherID As New PersonOtherIDService.PersonOtherIDType()
    objAddPersonOtherID.PersonOtherID = objPersonOtherID
    objPersonOtherID.ID = "test2"
    objPersonOtherID.IDTypeCodeText = "IDENT"

    ' The logical address comes from SERVICE_SOAP_ACTOR and the physical address from the
    ' configured URL.
    objEndpointReference = New EndpointReference(New Uri(SERVICE_SOAP_ACTOR), New Uri(SERVICE_URL))
    objSoapContext.Addressing.Destination = objEndpointReference
    Try
      If Not objService.SubmitAddPersonOtherID(objAddPersonOtherID) Then
        MsgBox("Submission Failed")
      End If
    Catch clsException As Exception
      MsgBox("Submission Failed: " & clsException.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Pulls held responses by retrieval code and releases each one that has a payload. It stops when
  ''' the service reports none remaining.
  ''' </summary>
  Public Sub PullResponses()
    Dim objService As New PersonOtherIDService.PersonOtherIDService_3_1Wse()
    Dim objSoapContext As SoapContext
    Dim objUsernameToken As New UsernameToken(USER_NAME, PASSWORD, PasswordOption.SendHashed)
    Dim objPullRequest As PersonOtherIDService.PullRequest
    Dim objPullReply As PersonOtherIDService.PullReply
    Dim objEndpointReference As EndpointReference
    ' Starting at 1 makes the first pull happen before the service's real count is known.
    Dim lngRemainingMessagesCount As Integer = 1
    Dim lngMessagePulledCount As Integer

    objSoapContext = objService.RequestSoapContext()
    objSoapContext.Security.Tokens.Add(objUsernameToken)

    objPullRequest = New PersonOtherIDService.PullRequest()
    objPullRequest.schemaVersion = "3:1"
    objPullRequest.RetrievalCode = "MyResponse"

    objEndpointReference = New EndpointReference(New Uri(SERVICE_SOAP_ACTOR), New Uri(SERVICE_URL))
    objSoapContext.Addressing.Destination = objEndpointReference

    ' Each reply overwrites the count, so a reply reporting 0 ends the loop after that message is
    ' handled.
    While lngRemainingMessagesCount > 0
      objPullReply = objService.PullHeldPersonOtherIDResponse(objPullRequest)
      With objService.ResponseSoapContext
        lngRemainingMessagesCount = objPullReply.RemainingMessagesCount
        lngMessagePulledCount = objPullReply.MessagePulledCount
      End With
      ' With a pulled count of 2 the loop continues; at 3 an error is raised that leaves the loop
      ' and PullResponses uncaught.
      If lngMessagePulledCount >= 3 Then
        Err.Raise(-1, , "Message pulled 3 tiems")
      End If
      ' Empty replies are not released; the loop just pulls again.
      If Not (objPullReply.Item Is Nothing) Then
        Dim strEFileID As String = objService.EFileIDValue.ID
        Dim strSubmittingAgencyORI As String = objService.SubmittingAgencyORIValue.ID

        ReleaseResponse(objPullReply)
      End If
    End While
  End Sub

  ''' <summary>
  ''' Acknowledges a pulled message by sending its MessageID on a new proxy with its own token and
  ''' destination. The reply is not examined.
  ''' </summary>
  Public Sub ReleaseResponse(aobjPullReply As PersonOtherIDService.PullReply)
    Dim objService As New PersonOtherIDService.PersonOtherIDService_3_1Wse()
    Dim objSoapContext As SoapContext
    Dim objUsernameToken As New UsernameToken(USER_NAME, PASSWORD, PasswordOption.SendHashed)
    Dim objReleaseRequest As PersonOtherIDService.ReleaseRequest
    Dim objReleaseReply As PersonOtherIDService.ReleaseReply
    Dim objEndpointReference As EndpointReference

    objSoapContext = objService.RequestSoapContext()
    objSoapContext.Security.Tokens.Add(objUsernameToken)

    objReleaseRequest = New PersonOtherIDService.ReleaseRequest()
    objReleaseRequest.schemaVersion = "3:1"
    objReleaseRequest.MessageID = aobjPullReply.MessageID

    objEndpointReference = New EndpointReference(New Uri(SERVICE_SOAP_ACTOR), New Uri(SERVICE_URL))
    objSoapContext.Addressing.Destination = objEndpointReference

    objReleaseReply = objService.ReleaseHeldPersonOtherIDResponse(objReleaseRequest)
  End Sub
End Module
