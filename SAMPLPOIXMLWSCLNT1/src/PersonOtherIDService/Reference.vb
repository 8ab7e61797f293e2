' Client proxies for a SOAP service with three operations: submitting an AddPersonOtherID message,
' pulling a held reply, and releasing a held reply. Two proxy classes expose the same members. One
' is built on the WSE WebServicesClientProtocol and one on the plain SoapHttpClientProtocol, so a
' caller picks a transport stack by picking a class. Each operation has a blocking form that calls
' Invoke, and an Async form that calls InvokeAsync and later raises a matching Completed event.
' SOAP headers travel through instance properties: HoldResponseValue is sent with a submit, while
' EFileIDValue and SubmittingAgencyORIValue are filled in by a pull and read after it returns. The
' remaining classes are XML-serializable shapes for one header and for parts of a SOAP envelope
' fault.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace PersonOtherIDService

    ''' <summary>
    ''' Proxy derived from the WSE client protocol, so its requests pass through the WSE pipeline of
    ''' the base class; its members match the SoapHttpClientProtocol proxy below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="PersonOtherIDService_3_1Soap", [Namespace]:="http://www.courts.state.mn.us/IS/02")>  _
    Public Class PersonOtherIDService_3_1Wse
        Inherits Microsoft.Web.Services3.WebServicesClientProtocol

        ''' <summary>
        ''' Header sent with SubmitAddPersonOtherID; it must be set on this instance before the call
        ''' and is reused by every later submit until it is reassigned.
        ''' </summary>
        Private holdResponseValueField As HoldResponse

        ''' <summary>
        ''' Completion delegate for the async submit; created on first use and reused for every
        ''' later async submit on this instance.
        ''' </summary>
        Private SubmitAddPersonOtherIDOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Filled from the Out header of PullHeldPersonOtherIDResponse; it holds whatever the most
        ''' recent pull returned, so read it right after that call.
        ''' </summary>
        Private eFileIDValueField As EFileID

        ''' <summary>
        ''' Like the EFileID field, an Out header that each pull call overwrites.
        ''' </summary>
        Private submittingAgencyORIValueField As SubmittingAgencyORI

        ''' <summary>
        ''' Completion delegate for the async pull, created lazily and then cached.
        ''' </summary>
        Private PullHeldPersonOtherIDResponseOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Completion delegate for the async release, created lazily and then cached.
        ''' </summary>
        Private ReleaseHeldPersonOtherIDResponseOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True once the credentials count as deliberately chosen; while it is False, moving Url
        ''' from a local address to a remote one turns default credentials back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        ''' <summary>
        ''' Takes the endpoint from application settings; for a local endpoint it turns on default
        ''' credentials but records them as not set explicitly, so a later switch to a remote Url
        ''' can undo this.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Runs through the shadowed Url setter; MyBase.Url is still empty here, so that
            ' setter's credential check is false and only the address is stored.
            Me.Url = My.MySettings.Default.SAMPLPOIXMLWSCLNT1_PersonOtherIDService_PersonOtherIDService_3_1
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must come after the line above, because the shadowed UseDefaultCredentials
                ' setter has just set the flag to True; resetting it keeps the default credentials
                ' tied to the local address.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A remote endpoint counts as explicitly configured, so the Url setter never
                ' alters credentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Bound by name from the SoapHeader attribute on SubmitAddPersonOtherID, so renaming the
        ''' property breaks the header binding.
        ''' </summary>
        Public Property HoldResponseValue() As HoldResponse
            Get
                Return Me.holdResponseValueField
            End Get
            Set
                Me.holdResponseValueField = value
            End Set
        End Property

        ''' <summary>
        ''' Written by the framework when a pull reply carries this header; its name must match the
        ''' string in the pull method's SoapHeader attribute.
        ''' </summary>
        Public Property EFileIDValue() As EFileID
            Get
                Return Me.eFileIDValueField
            End Get
            Set
                Me.eFileIDValueField = value
            End Set
        End Property

        ''' <summary>
        ''' Same binding rule as EFileIDValue, for the agency header returned by a pull.
        ''' </summary>
        Public Property SubmittingAgencyORIValue() As SubmittingAgencyORI
            Get
                Return Me.submittingAgencyORIValueField
            End Get
            Set
                Me.submittingAgencyORIValueField = value
            End Set
        End Property

        ''' <summary>
        ''' Shadows the base Url so that leaving a local endpoint drops the default credentials that
        ''' the constructor turned on implicitly.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Example: constructed with host localhost, port 8080 and the flag False; setting
                ' a URL on another host makes all three tests true, so default credentials are
                ' switched off before the address changes. If the caller had set
                ' UseDefaultCredentials, the flag is True and nothing changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so that the explicit flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Any assignment through this property, even of the current value, marks the credentials
        ''' as explicitly chosen, so the Url setter leaves them alone from then on.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Raised only after an Async call, from the completion callback that InvokeAsync
        ''' schedules.
        ''' </summary>
        Public Event SubmitAddPersonOtherIDCompleted As SubmitAddPersonOtherIDCompletedEventHandler

        Public Event PullHeldPersonOtherIDResponseCompleted As PullHeldPersonOtherIDResponseCompletedEventHandler

        Public Event ReleaseHeldPersonOtherIDResponseCompleted As ReleaseHeldPersonOtherIDResponseCompletedEventHandler

        ''' <summary>
        ''' The HoldResponseValue header goes out with the request, and the body is the bare
        ''' AddPersonOtherID element with no wrapper.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("HoldResponseValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.courts.state.mn.us/IS/02/SubmitAddPersonOtherID", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SubmitAddPersonOtherID(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3")> ByVal AddPersonOtherID As AddPersonOtherID) As <System.Xml.Serialization.XmlElementAttribute("MessageReceived", [Namespace]:="http://www.courts.state.mn.us/IS/02/")> Boolean
            ' Invoke serializes the argument and headers, sends the request and returns the
            ' decoded outputs; element 0 is the MessageReceived return value. A SOAP fault
            ' surfaces as an exception, not as a False result.
            Dim results() As Object = Me.Invoke("SubmitAddPersonOtherID", New Object() {AddPersonOtherID})
            ' A reply with no MessageReceived content would leave element 0 as Nothing, which
            ' CType turns into False.
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Starts the submit with no user state, so the Completed event reports Nothing as its
        ''' UserState.
        ''' </summary>
        Public Overloads Sub SubmitAddPersonOtherIDAsync(ByVal AddPersonOtherID As AddPersonOtherID)
            Me.SubmitAddPersonOtherIDAsync(AddPersonOtherID, Nothing)
        End Sub

        ''' <summary>
        ''' userState comes back in the Completed event args and is the key that CancelAsync matches
        ''' to cancel this call.
        ''' </summary>
        Public Overloads Sub SubmitAddPersonOtherIDAsync(ByVal AddPersonOtherID As AddPersonOtherID, ByVal userState As Object)
            ' The delegate is built once and cached in the field.
            If (Me.SubmitAddPersonOtherIDOperationCompleted Is Nothing) Then
                Me.SubmitAddPersonOtherIDOperationCompleted = AddressOf Me.OnSubmitAddPersonOtherIDOperationCompleted
            End If
            ' Returns at once; the result arrives later through
            ' OnSubmitAddPersonOtherIDOperationCompleted.
            Me.InvokeAsync("SubmitAddPersonOtherID", New Object() {AddPersonOtherID}, Me.SubmitAddPersonOtherIDOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Callback that InvokeAsync runs when the call ends; it converts the framework's argument
        ''' into the operation's own event args.
        ''' </summary>
        Private Sub OnSubmitAddPersonOtherIDOperationCompleted(ByVal arg As Object)
            ' Tests the event's hidden backing field; with no handler attached, the result and any
            ' error are dropped silently.
            If (Not (Me.SubmitAddPersonOtherIDCompletedEvent) Is Nothing) Then
                ' arg is the InvokeCompletedEventArgs built by InvokeAsync; its Results holds the
                ' same array that Invoke returns in the blocking form.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SubmitAddPersonOtherIDCompleted(Me, New SubmitAddPersonOtherIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Both headers are Out: nothing is sent from these properties, and after the reply they
        ''' are overwritten with the returned header values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("EFileIDValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("SubmittingAgencyORIValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.courts.state.mn.us/IS/02/PullHeldPersonOtherIDResponse", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function PullHeldPersonOtherIDResponse(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3")> ByVal PullRequest As PullRequest) As <System.Xml.Serialization.XmlElementAttribute("PullReply", [Namespace]:="http://www.courts.state.mn.us/CourtXML/3")> PullReply
            ' Element 0 of the results is the deserialized PullReply body.
            Dim results() As Object = Me.Invoke("PullHeldPersonOtherIDResponse", New Object() {PullRequest})
            Return CType(results(0),PullReply)
        End Function

        Public Overloads Sub PullHeldPersonOtherIDResponseAsync(ByVal PullRequest As PullRequest)
            Me.PullHeldPersonOtherIDResponseAsync(PullRequest, Nothing)
        End Sub

        Public Overloads Sub PullHeldPersonOtherIDResponseAsync(ByVal PullRequest As PullRequest, ByVal userState As Object)
            If (Me.PullHeldPersonOtherIDResponseOperationCompleted Is Nothing) Then
                Me.PullHeldPersonOtherIDResponseOperationCompleted = AddressOf Me.OnPullHeldPersonOtherIDResponseOperationCompleted
            End If
            Me.InvokeAsync("PullHeldPersonOtherIDResponse", New Object() {PullRequest}, Me.PullHeldPersonOtherIDResponseOperationCompleted, userState)
        End Sub

        Private Sub OnPullHeldPersonOtherIDResponseOperationCompleted(ByVal arg As Object)
            If (Not (Me.PullHeldPersonOtherIDResponseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PullHeldPersonOtherIDResponseCompleted(Me, New PullHeldPersonOtherIDResponseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' No SoapHeader attribute here, so a release call neither sends nor updates any header
        ''' property.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.courts.state.mn.us/IS/02/ReleaseHeldPersonOtherIDResponse", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ReleaseHeldPersonOtherIDResponse(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3")> ByVal ReleaseRequest As ReleaseRequest) As <System.Xml.Serialization.XmlElementAttribute("ReleaseReply", [Namespace]:="http://www.courts.state.mn.us/CourtXML/3")> ReleaseReply
            Dim results() As Object = Me.Invoke("ReleaseHeldPersonOtherIDResponse", New Object() {ReleaseRequest})
            Return CType(results(0),ReleaseReply)
        End Function

        Public Overloads Sub ReleaseHeldPersonOtherIDResponseAsync(ByVal ReleaseRequest As ReleaseRequest)
            Me.ReleaseHeldPersonOtherIDResponseAsync(ReleaseRequest, Nothing)
        End Sub

        Public Overloads Sub ReleaseHeldPersonOtherIDResponseAsync(ByVal ReleaseRequest As ReleaseRequest, ByVal userState As Object)
            If (Me.ReleaseHeldPersonOtherIDResponseOperationCompleted Is Nothing) Then
                Me.ReleaseHeldPersonOtherIDResponseOperationCompleted = AddressOf Me.OnReleaseHeldPersonOtherIDResponseOperationCompleted
            End If
            Me.InvokeAsync("ReleaseHeldPersonOtherIDResponse", New Object() {ReleaseRequest}, Me.ReleaseHeldPersonOtherIDResponseOperationCompleted, userState)
        End Sub

        Private Sub OnReleaseHeldPersonOtherIDResponseOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReleaseHeldPersonOtherIDResponseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReleaseHeldPersonOtherIDResponseCompleted(Me, New ReleaseHeldPersonOtherIDResponseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Forwards to the base cancel; userState must equal the value passed to an Async call for
        ''' that call to be cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Returns True when the host is localhost, compared ignoring case, and the port is 1024 or
        ''' higher. Example: host LocalHost on port 8080 gives True, the same host on port 80 gives
        ''' False, and any other host gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Null or empty input returns False before reaching the Uri constructor, which would
            ' throw on it.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string makes this constructor throw UriFormatException,
            ' which reaches the caller, either the class constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' For a URL with no written port, Port is the scheme default, 80 for http or 443 for
            ' https, so such addresses never count as local here.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ''' <summary>
    ''' Same contract as the WSE proxy above, but built on SoapHttpClientProtocol, which sends plain
    ''' SOAP over HTTP without the WSE pipeline.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="PersonOtherIDService_3_1Soap", [Namespace]:="http://www.courts.state.mn.us/IS/02")>  _
    Public Class PersonOtherIDService_3_1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Header sent with each submit and shared across calls on this instance until it is
        ''' reassigned.
        ''' </summary>
        Private holdResponseValueField As HoldResponse

        Private SubmitAddPersonOtherIDOperationCompleted As System.Threading.SendOrPostCallback

        Private eFileIDValueField As EFileID

        Private submittingAgencyORIValueField As SubmittingAgencyORI

        Private PullHeldPersonOtherIDResponseOperationCompleted As System.Threading.SendOrPostCallback

        Private ReleaseHeldPersonOtherIDResponseOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Tracks whether the credentials were chosen on purpose; while it is False, the Url setter
        ''' may clear default credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New
            ' Goes through the shadowed setter while the base URL is still empty, so the
            ' credentials are untouched at this step.
            Me.Url = My.MySettings.Default.SAMPLPOIXMLWSCLNT1_PersonOtherIDService_PersonOtherIDService_3_1
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Reset after the line above because any assignment to UseDefaultCredentials sets
                ' the flag to True.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        Public Property HoldResponseValue() As HoldResponse
            Get
                Return Me.holdResponseValueField
            End Get
            Set
                Me.holdResponseValueField = value
            End Set
        End Property

        Public Property EFileIDValue() As EFileID
            Get
                Return Me.eFileIDValueField
            End Get
            Set
                Me.eFileIDValueField = value
            End Set
        End Property

        Public Property SubmittingAgencyORIValue() As SubmittingAgencyORI
            Get
                Return Me.submittingAgencyORIValueField
            End Get
            Set
                Me.submittingAgencyORIValueField = value
            End Set
        End Property

        ''' <summary>
        ''' Turns default credentials off when moving from a local address to a remote one, but only
        ''' if nobody has set them explicitly.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Setting this, to any value, stops the Url setter from changing credentials afterwards.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        Public Event SubmitAddPersonOtherIDCompleted As SubmitAddPersonOtherIDCompletedEventHandler

        Public Event PullHeldPersonOtherIDResponseCompleted As PullHeldPersonOtherIDResponseCompletedEventHandler

        Public Event ReleaseHeldPersonOtherIDResponseCompleted As ReleaseHeldPersonOtherIDResponseCompletedEventHandler

        ''' <summary>
        ''' Sends the HoldResponseValue header with the submit; the MessageReceived response element
        ''' maps to the Boolean result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("HoldResponseValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.courts.state.mn.us/IS/02/SubmitAddPersonOtherID", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SubmitAddPersonOtherID(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3")> ByVal AddPersonOtherID As AddPersonOtherID) As <System.Xml.Serialization.XmlElementAttribute("MessageReceived", [Namespace]:="http://www.courts.state.mn.us/IS/02/")> Boolean
            ' results(0) is the only output, and a fault raises an exception from Invoke.
            Dim results() As Object = Me.Invoke("SubmitAddPersonOtherID", New Object() {AddPersonOtherID})
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub SubmitAddPersonOtherIDAsync(ByVal AddPersonOtherID As AddPersonOtherID)
            Me.SubmitAddPersonOtherIDAsync(AddPersonOtherID, Nothing)
        End Sub

        ''' <summary>
        ''' Creates the completion delegate on the first async submit and reuses it afterwards.
        ''' </summary>
        Public Overloads Sub SubmitAddPersonOtherIDAsync(ByVal AddPersonOtherID As AddPersonOtherID, ByVal userState As Object)
            If (Me.SubmitAddPersonOtherIDOperationCompleted Is Nothing) Then
                Me.SubmitAddPersonOtherIDOperationCompleted = AddressOf Me.OnSubmitAddPersonOtherIDOperationCompleted
            End If
            Me.InvokeAsync("SubmitAddPersonOtherID", New Object() {AddPersonOtherID}, Me.SubmitAddPersonOtherIDOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Turns the framework result into SubmitAddPersonOtherIDCompletedEventArgs; nothing is
        ''' raised when there are no subscribers.
        ''' </summary>
        Private Sub OnSubmitAddPersonOtherIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.SubmitAddPersonOtherIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SubmitAddPersonOtherIDCompleted(Me, New SubmitAddPersonOtherIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The attribute order differs from the WSE proxy, but the effect is the same: both headers
        ''' are received, not sent, and they replace the property values after each pull.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("SubmittingAgencyORIValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("EFileIDValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.courts.state.mn.us/IS/02/PullHeldPersonOtherIDResponse", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function PullHeldPersonOtherIDResponse(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3")> ByVal PullRequest As PullRequest) As <System.Xml.Serialization.XmlElementAttribute("PullReply", [Namespace]:="http://www.courts.state.mn.us/CourtXML/3")> PullReply
            ' The PullReply body arrives in results(0).
            Dim results() As Object = Me.Invoke("PullHeldPersonOtherIDResponse", New Object() {PullRequest})
            Return CType(results(0),PullReply)
        End Function

        Public Overloads Sub PullHeldPersonOtherIDResponseAsync(ByVal PullRequest As PullRequest)
            Me.PullHeldPersonOtherIDResponseAsync(PullRequest, Nothing)
        End Sub

        ''' <summary>
        ''' userState returns with the completion event and identifies this call to CancelAsync.
        ''' </summary>
        Public Overloads Sub PullHeldPersonOtherIDResponseAsync(ByVal PullRequest As PullRequest, ByVal userState As Object)
            If (Me.PullHeldPersonOtherIDResponseOperationCompleted Is Nothing) Then
                Me.PullHeldPersonOtherIDResponseOperationCompleted = AddressOf Me.OnPullHeldPersonOtherIDResponseOperationCompleted
            End If
            Me.InvokeAsync("PullHeldPersonOtherIDResponse", New Object() {PullRequest}, Me.PullHeldPersonOtherIDResponseOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Skips raising the event when no handler is attached.
        ''' </summary>
        Private Sub OnPullHeldPersonOtherIDResponseOperationCompleted(ByVal arg As Object)
            If (Not (Me.PullHeldPersonOtherIDResponseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PullHeldPersonOtherIDResponseCompleted(Me, New PullHeldPersonOtherIDResponseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' A release carries no SOAP headers in either direction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.courts.state.mn.us/IS/02/ReleaseHeldPersonOtherIDResponse", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ReleaseHeldPersonOtherIDResponse(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3")> ByVal ReleaseRequest As ReleaseRequest) As <System.Xml.Serialization.XmlElementAttribute("ReleaseReply", [Namespace]:="http://www.courts.state.mn.us/CourtXML/3")> ReleaseReply
            Dim results() As Object = Me.Invoke("ReleaseHeldPersonOtherIDResponse", New Object() {ReleaseRequest})
            Return CType(results(0),ReleaseReply)
        End Function

        Public Overloads Sub ReleaseHeldPersonOtherIDResponseAsync(ByVal ReleaseRequest As ReleaseRequest)
            Me.ReleaseHeldPersonOtherIDResponseAsync(ReleaseRequest, Nothing)
        End Sub

        ''' <summary>
        ''' Same lazy delegate caching as the other async operations.
        ''' </summary>
        Public Overloads Sub ReleaseHeldPersonOtherIDResponseAsync(ByVal ReleaseRequest As ReleaseRequest, ByVal userState As Object)
            If (Me.ReleaseHeldPersonOtherIDResponseOperationCompleted Is Nothing) Then
                Me.ReleaseHeldPersonOtherIDResponseOperationCompleted = AddressOf Me.OnReleaseHeldPersonOtherIDResponseOperationCompleted
            End If
            Me.InvokeAsync("ReleaseHeldPersonOtherIDResponse", New Object() {ReleaseRequest}, Me.ReleaseHeldPersonOtherIDResponseOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Results, Error, Cancelled and UserState are copied into the operation-specific event
        ''' args.
        ''' </summary>
        Private Sub OnReleaseHeldPersonOtherIDResponseOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReleaseHeldPersonOtherIDResponseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReleaseHeldPersonOtherIDResponseCompleted(Me, New ReleaseHeldPersonOtherIDResponseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Cancels only a pending call whose userState equals the given value.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' True only for host localhost, in any case, with a port of at least 1024; null or empty
        ''' input gives False, and an unparseable string throws from the Uri constructor.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            ' A port of 1023 or below, including the default 80 when no port is written, gives
            ' False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ''' <summary>
    ''' SOAP header type serialized in the same namespace as the request bodies, and the type of the
    ''' EFileIDValue property that pull calls fill in. With IsNullable false, a Nothing value is
    ''' left out rather than written as nil.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3", IsNullable:=false),  _
     System.Serializable()>  _
    Public Class EFileID
        Inherits System.Web.Services.Protocols.SoapHeader

        ''' <summary>
        ''' The identifier text carried by the header.
        ''' </summary>
        Private idField As String

        ''' <summary>
        ''' Holds attributes on the header element that match no property, so they survive
        ''' deserialization.
        ''' </summary>
        Private anyAttrField() As System.Xml.XmlAttribute

        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlAnyAttribute routes every unmapped attribute here instead of discarding it.
        ''' </summary>
        <System.Xml.Serialization.XmlAnyAttributeAttribute()>  _
        Public Property AnyAttr() As System.Xml.XmlAttribute()
            Get
                Return Me.anyAttrField
            End Get
            Set
                Me.anyAttrField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Serializes as the detail type of the SOAP 1.2 envelope namespace, holding fault detail as
    ''' raw XML.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="detail", [Namespace]:="http://www.w3.org/2003/05/soap-envelope"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Serializable()>  _
    Public Class detail1

        ''' <summary>
        ''' Child elements of the detail, kept as XmlElement nodes.
        ''' </summary>
        Private anyField() As System.Xml.XmlElement

        Private anyAttrField() As System.Xml.XmlAttribute

        ''' <summary>
        ''' XmlAnyElement collects every child element with no mapped property, which here is all of
        ''' them.
        ''' </summary>
        <System.Xml.Serialization.XmlAnyElementAttribute()>  _
        Public Property Any() As System.Xml.XmlElement()
            Get
                Return Me.anyField
            End Get
            Set
                Me.anyField = value
            End Set
        End Property

        ''' <summary>
        ''' Unmapped attributes on the detail element end up here.
        ''' </summary>
        <System.Xml.Serialization.XmlAnyAttributeAttribute()>  _
        Public Property AnyAttr() As System.Xml.XmlAttribute()
            Get
                Return Me.anyAttrField
            End Get
            Set
                Me.anyAttrField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' SOAP 1.2 fault reason text: a string tagged with a language.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2003/05/soap-envelope"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Serializable()>  _
    Public Class reasontext

        Private langField As String

        Private valueField As String

        ''' <summary>
        ''' Qualified with the XML namespace, so it reads and writes the xml:lang attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Qualified, [Namespace]:="http://www.w3.org/XML/1998/namespace")>  _
        Public Property lang() As String
            Get
                Return Me.langField
            End Get
            Set
                Me.langField = value
            End Set
        End Property

        ''' <summary>
        ''' Mapped to the element's text content, not to a child element.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class

End Namespace
