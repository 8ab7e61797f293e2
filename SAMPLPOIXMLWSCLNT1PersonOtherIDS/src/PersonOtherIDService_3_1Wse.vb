' Wraps a SOAP web service with three operations: submitting an added person ID, pulling a held
' response, and releasing a held response. Each operation comes as a blocking function plus two
' Async overloads. An async call's result comes back through a completion callback that raises the
' matching event. The three header properties carry SOAP headers: HoldResponseValue goes out with
' a submit, and the other two are filled from a pull's reply. The Url and UseDefaultCredentials
' overrides share one flag, so that default credentials switched on automatically for a local
' endpoint are dropped when the client is pointed elsewhere.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports Microsoft.Web.Services3
Imports Microsoft.Web.Services3.Design


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="PersonOtherIDService_3_1Soap", [Namespace]:="http://www.courts.state.mn.us/IS/02")>  _
Public Class PersonOtherIDService_3_1Wse
    Inherits Microsoft.Web.Services3.WebServicesClientProtocol
    
    ''' <summary>
    ''' Sent as a SOAP header on SubmitAddPersonOtherID requests, so set it before calling that
    ''' method; it is not cleared afterwards and is sent again on later submits.
    ''' </summary>
    Private holdResponseValueField As HoldResponse
    
    ''' <summary>
    ''' Built on the first SubmitAddPersonOtherIDAsync call and reused by every later one.
    ''' </summary>
    Private SubmitAddPersonOtherIDOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Filled from the EFileID header of a PullHeldPersonOtherIDResponse reply, and overwritten by
    ''' each later pull.
    ''' </summary>
    Private eFileIDValueField As EFileID
    
    ''' <summary>
    ''' Filled from the SubmittingAgencyORI header of a PullHeldPersonOtherIDResponse reply, like
    ''' the EFileID header.
    ''' </summary>
    Private submittingAgencyORIValueField As SubmittingAgencyORI
    
    Private PullHeldPersonOtherIDResponseOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ReleaseHeldPersonOtherIDResponseOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' True once credentials were chosen by a caller or the endpoint was not local at construction.
    ''' False only after the constructor switched default credentials on by itself, which lets the
    ''' Url setter undo that choice.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    '''<remarks/>
    Public Sub New()
        MyBase.New
        ' Goes through the shadowed Url setter. The base URL is still unset at this point, so the
        ' local-endpoint check inside that setter fails and leaves credentials alone.
        Me.Url = Global.SAMPLPOIXMLWSCLNT1.PersonOtherIDService.My.MySettings.Default.SAMPLPOIXMLWSCLNT1_PersonOtherIDService_PersonOtherIDService_3_1
        ' Order matters here. Setting UseDefaultCredentials through the shadowed property marks
        ' the flag true, so the next line must reset it to false afterwards; otherwise this
        ' automatic choice would look like an explicit one and never be undone.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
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
    
    '''<remarks/>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' Default credentials are dropped only when all three hold: the old URL was local,
            ' nobody set credentials explicitly, and the new URL is not local. For example, moving
            ' from localhost:8080 to a remote host turns them off, but not if a caller had set
            ' UseDefaultCredentials first.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writes to the base property directly, so the explicit-credentials flag stays
                ' false.
                MyBase.UseDefaultCredentials = false
            End If
            MyBase.Url = value
        End Set
    End Property
    
    '''<remarks/>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            ' Any assignment, even the current value, counts as an explicit choice, and later Url
            ' changes then leave credentials untouched.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    '''<remarks/>
    Public Event SubmitAddPersonOtherIDCompleted As SubmitAddPersonOtherIDCompletedEventHandler
    
    '''<remarks/>
    Public Event PullHeldPersonOtherIDResponseCompleted As PullHeldPersonOtherIDResponseCompletedEventHandler
    
    '''<remarks/>
    Public Event ReleaseHeldPersonOtherIDResponseCompleted As ReleaseHeldPersonOtherIDResponseCompletedEventHandler
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("HoldResponseValue"),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.courts.state.mn.us/IS/02/SubmitAddPersonOtherID", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function SubmitAddPersonOtherID(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3")> ByVal AddPersonOtherID As AddPersonOtherID) As <System.Xml.Serialization.XmlElementAttribute("MessageReceived", [Namespace]:="http://www.courts.state.mn.us/IS/02/")> Boolean
        ' Invoke serializes the argument as the bare request body and returns the reply's out
        ' values; element 0 is the MessageReceived value. A SOAP fault surfaces as an exception
        ' from Invoke.
        Dim results() As Object = Me.Invoke("SubmitAddPersonOtherID", New Object() {AddPersonOtherID})
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Overloads Sub SubmitAddPersonOtherIDAsync(ByVal AddPersonOtherID As AddPersonOtherID)
        Me.SubmitAddPersonOtherIDAsync(AddPersonOtherID, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub SubmitAddPersonOtherIDAsync(ByVal AddPersonOtherID As AddPersonOtherID, ByVal userState As Object)
        ' The callback delegate is built lazily and cached, so repeated async calls allocate no
        ' new delegates.
        If (Me.SubmitAddPersonOtherIDOperationCompleted Is Nothing) Then
            Me.SubmitAddPersonOtherIDOperationCompleted = AddressOf Me.OnSubmitAddPersonOtherIDOperationCompleted
        End If
        ' Returns at once. The reply is delivered later through the cached callback along with
        ' userState, which also identifies this call to CancelAsync.
        Me.InvokeAsync("SubmitAddPersonOtherID", New Object() {AddPersonOtherID}, Me.SubmitAddPersonOtherIDOperationCompleted, userState)
    End Sub
    
    Private Sub OnSubmitAddPersonOtherIDOperationCompleted(ByVal arg As Object)
        ' Without subscribers the event is skipped, and any result or error of the call is
        ' dropped.
        If (Not (Me.SubmitAddPersonOtherIDCompletedEvent) Is Nothing) Then
            ' The argument passed to the completion callback is the InvokeCompletedEventArgs,
            ' which holds the results, the error, the cancelled flag and the user state.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SubmitAddPersonOtherIDCompleted(Me, New SubmitAddPersonOtherIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("SubmittingAgencyORIValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
     System.Web.Services.Protocols.SoapHeaderAttribute("EFileIDValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.courts.state.mn.us/IS/02/PullHeldPersonOtherIDResponse", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function PullHeldPersonOtherIDResponse(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3")> ByVal PullRequest As PullRequest) As <System.Xml.Serialization.XmlElementAttribute("PullReply", [Namespace]:="http://www.courts.state.mn.us/CourtXML/3")> PullReply
        ' After this returns, EFileIDValue and SubmittingAgencyORIValue hold the headers read from
        ' the reply; element 0 is the PullReply body.
        Dim results() As Object = Me.Invoke("PullHeldPersonOtherIDResponse", New Object() {PullRequest})
        Return CType(results(0),PullReply)
    End Function
    
    '''<remarks/>
    Public Overloads Sub PullHeldPersonOtherIDResponseAsync(ByVal PullRequest As PullRequest)
        Me.PullHeldPersonOtherIDResponseAsync(PullRequest, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub PullHeldPersonOtherIDResponseAsync(ByVal PullRequest As PullRequest, ByVal userState As Object)
        If (Me.PullHeldPersonOtherIDResponseOperationCompleted Is Nothing) Then
            Me.PullHeldPersonOtherIDResponseOperationCompleted = AddressOf Me.OnPullHeldPersonOtherIDResponseOperationCompleted
        End If
        Me.InvokeAsync("PullHeldPersonOtherIDResponse", New Object() {PullRequest}, Me.PullHeldPersonOtherIDResponseOperationCompleted, userState)
    End Sub
    
    Private Sub OnPullHeldPersonOtherIDResponseOperationCompleted(ByVal arg As Object)
        ' As with the submit callback, nothing is raised when no handler is attached.
        If (Not (Me.PullHeldPersonOtherIDResponseCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent PullHeldPersonOtherIDResponseCompleted(Me, New PullHeldPersonOtherIDResponseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.courts.state.mn.us/IS/02/ReleaseHeldPersonOtherIDResponse", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ReleaseHeldPersonOtherIDResponse(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3")> ByVal ReleaseRequest As ReleaseRequest) As <System.Xml.Serialization.XmlElementAttribute("ReleaseReply", [Namespace]:="http://www.courts.state.mn.us/CourtXML/3")> ReleaseReply
        ' This operation sends and reads no SOAP headers; element 0 of the results is the
        ' ReleaseReply.
        Dim results() As Object = Me.Invoke("ReleaseHeldPersonOtherIDResponse", New Object() {ReleaseRequest})
        Return CType(results(0),ReleaseReply)
    End Function
    
    '''<remarks/>
    Public Overloads Sub ReleaseHeldPersonOtherIDResponseAsync(ByVal ReleaseRequest As ReleaseRequest)
        Me.ReleaseHeldPersonOtherIDResponseAsync(ReleaseRequest, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub ReleaseHeldPersonOtherIDResponseAsync(ByVal ReleaseRequest As ReleaseRequest, ByVal userState As Object)
        If (Me.ReleaseHeldPersonOtherIDResponseOperationCompleted Is Nothing) Then
            Me.ReleaseHeldPersonOtherIDResponseOperationCompleted = AddressOf Me.OnReleaseHeldPersonOtherIDResponseOperationCompleted
        End If
        Me.InvokeAsync("ReleaseHeldPersonOtherIDResponse", New Object() {ReleaseRequest}, Me.ReleaseHeldPersonOtherIDResponseOperationCompleted, userState)
    End Sub
    
    Private Sub OnReleaseHeldPersonOtherIDResponseOperationCompleted(ByVal arg As Object)
        ' As with the other callbacks, the event is raised only when at least one handler is
        ' attached.
        If (Not (Me.ReleaseHeldPersonOtherIDResponseCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ReleaseHeldPersonOtherIDResponseCompleted(Me, New ReleaseHeldPersonOtherIDResponseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        ' Cancels the pending async call started with this same userState object; its completion
        ' event then reports Cancelled.
        MyBase.CancelAsync(userState)
    End Sub
    
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' A null or empty URL counts as not local, which protects the Uri constructor below.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' Throws UriFormatException for a malformed URL, so a bad Url value fails both here and in
        ' the constructor.
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class
