' A SOAP client that calls a remote service over HTTP with three document/literal operations:
' submitting an AddPersonOtherID message, pulling a held response, and releasing a held response.
' Each synchronous method passes its one request object to Invoke and casts the first result. Each
' Async method starts InvokeAsync with a callback, created on first use, that turns the base
' class's InvokeCompletedEventArgs into a typed completed event. SOAP header values live in
' instance properties: HoldResponseValue is sent with a submit, and the pull call fills
' EFileIDValue and SubmittingAgencyORIValue from its reply. The other classes are the XML shapes
' for these messages, headers and SOAP 1.1 and 1.2 faults.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' The header properties are plain instance fields. All calls made through one instance,
''' synchronous or asynchronous, read and write the same header values.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="PersonOtherIDService_3_1Soap", [Namespace]:="http://www.courts.state.mn.us/IS/02")>  _
Public Class PersonOtherIDService_3_1
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Sent as a SOAP header on every SubmitAddPersonOtherID call. The SoapHeaderAttribute on that
    ''' method names this value's property by string.
    ''' </summary>
    Private holdResponseValueField As HoldResponse
    
    ''' <summary>
    ''' Built lazily by the first SubmitAddPersonOtherIDAsync call and reused by every later one on
    ''' this instance.
    ''' </summary>
    Private SubmitAddPersonOtherIDOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Declared as an Out header of PullHeldPersonOtherIDResponse, so the reply of that call fills
    ''' it. Read it after the call returns.
    ''' </summary>
    Private eFileIDValueField As EFileID
    
    ''' <summary>
    ''' Filled from the reply of PullHeldPersonOtherIDResponse in the same way as eFileIDValueField.
    ''' </summary>
    Private submittingAgencyORIValueField As SubmittingAgencyORI
    
    ''' <summary>
    ''' Cached completion callback for PullHeldPersonOtherIDResponseAsync, created on first use.
    ''' </summary>
    Private PullHeldPersonOtherIDResponseOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Cached completion callback for ReleaseHeldPersonOtherIDResponseAsync, created on first use.
    ''' </summary>
    Private ReleaseHeldPersonOtherIDResponseOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' False only when the constructor itself turned on default credentials for a localhost URL.
    ''' Any explicit set through UseDefaultCredentials makes it True, and the Url setter then leaves
    ''' credentials alone.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    ''' <summary>
    ''' The constructor picks the endpoint and decides on default credentials before any caller code
    ''' can change either.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' The endpoint comes from the application's settings, so a new address needs no code
        ' change here. This assignment goes through the shadowed Url setter while the URL
        ' inherited from the base class is still unset.
        Me.Url = My.MySettings.Default.SAMPLPOIXMLWSCLNT1_PersonOtherIDService_PersonOtherIDService_3_1
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' For a non-local endpoint the credential choice counts as already made, so later Url
            ' changes never turn default credentials off.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' The SoapHeaderAttribute on SubmitAddPersonOtherID refers to this property by name. Renaming
    ''' it without updating that string breaks the header binding when the call runs.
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
    ''' Its name is bound by string in the Out header attribute of PullHeldPersonOtherIDResponse. It
    ''' holds whatever the last pull reply carried.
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
    ''' Its name is bound by string, like EFileIDValue. It is overwritten by each pull call.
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
    ''' Shadows rather than overrides, so this logic runs only when Url is reached through this
    ''' class's type. Code holding a base-class reference sets the URL without it.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' Default credentials are dropped only when all three hold: the old URL was local, the
            ' constructor (not the caller) enabled them, and the new URL is not local. The check
            ' reads MyBase.Url before the assignment below, so the two steps must stay in this
            ' order.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writes the base property directly so the explicit flag stays False. Nothing in
                ' this setter turns credentials back on if the URL later returns to localhost.
                MyBase.UseDefaultCredentials = false
            End If
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shadows the base property so that any caller assignment is recorded, even an assignment of
    ''' False.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            ' From here on, the Url setter never changes the credential choice, because its
            ' condition needs this flag to be False.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    ''' <summary>
    ''' Raised only when a handler is attached. Completions that arrive with no subscriber are
    ''' dropped, including errors.
    ''' </summary>
    Public Event SubmitAddPersonOtherIDCompleted As SubmitAddPersonOtherIDCompletedEventHandler
    
    Public Event PullHeldPersonOtherIDResponseCompleted As PullHeldPersonOtherIDResponseCompletedEventHandler
    
    Public Event ReleaseHeldPersonOtherIDResponseCompleted As ReleaseHeldPersonOtherIDResponseCompletedEventHandler
    
    ''' <summary>
    ''' The HoldResponseValue header goes out with the request. With Bare parameters, the
    ''' AddPersonOtherID object is written straight into the SOAP body, and the reply's
    ''' MessageReceived element is read back as a Boolean.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("HoldResponseValue"),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.courts.state.mn.us/IS/02/SubmitAddPersonOtherID", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function SubmitAddPersonOtherID(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3")> ByVal AddPersonOtherID As AddPersonOtherID) As <System.Xml.Serialization.XmlElementAttribute("MessageReceived", [Namespace]:="http://www.courts.state.mn.us/IS/02/")> Boolean
        ' Invoke finds the method's serialization data by the name string, so the string must
        ' match this function's name. Element 0 of the result array is the return value.
        Dim results() As Object = Me.Invoke("SubmitAddPersonOtherID", New Object() {AddPersonOtherID})
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Passes Nothing as the user state, so the completed event's UserState is Nothing.
    ''' </summary>
    Public Overloads Sub SubmitAddPersonOtherIDAsync(ByVal AddPersonOtherID As AddPersonOtherID)
        Me.SubmitAddPersonOtherIDAsync(AddPersonOtherID, Nothing)
    End Sub
    
    ''' <summary>
    ''' The user state is handed back in the completed event and is also the key that CancelAsync
    ''' uses to cancel this call.
    ''' </summary>
    Public Overloads Sub SubmitAddPersonOtherIDAsync(ByVal AddPersonOtherID As AddPersonOtherID, ByVal userState As Object)
        ' The callback is created once per instance, so repeated async calls do not allocate a new
        ' delegate each time.
        If (Me.SubmitAddPersonOtherIDOperationCompleted Is Nothing) Then
            Me.SubmitAddPersonOtherIDOperationCompleted = AddressOf Me.OnSubmitAddPersonOtherIDOperationCompleted
        End If
        ' Returns at once. The base class later calls the cached callback with an
        ' InvokeCompletedEventArgs holding the results, any error and the cancel flag.
        Me.InvokeAsync("SubmitAddPersonOtherID", New Object() {AddPersonOtherID}, Me.SubmitAddPersonOtherIDOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Bridges the untyped base-class callback to the typed public event.
    ''' </summary>
    Private Sub OnSubmitAddPersonOtherIDOperationCompleted(ByVal arg As Object)
        ' Checks the event's hidden backing delegate, so the cast and the new args object are
        ' skipped when nobody listens.
        If (Not (Me.SubmitAddPersonOtherIDCompletedEvent) Is Nothing) Then
            ' Results, Error, Cancelled and UserState are forwarded unchanged. Any decoding of
            ' Results happens in the event-args class.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SubmitAddPersonOtherIDCompleted(Me, New SubmitAddPersonOtherIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' With Direction Out, the headers travel only in the reply: after the call,
    ''' SubmittingAgencyORIValue and EFileIDValue hold what the service returned. No header is sent
    ''' with the request.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("SubmittingAgencyORIValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
     System.Web.Services.Protocols.SoapHeaderAttribute("EFileIDValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.courts.state.mn.us/IS/02/PullHeldPersonOtherIDResponse", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function PullHeldPersonOtherIDResponse(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3")> ByVal PullRequest As PullRequest) As <System.Xml.Serialization.XmlElementAttribute("PullReply", [Namespace]:="http://www.courts.state.mn.us/CourtXML/3")> PullReply
        ' Element 0 is the PullReply taken from the reply body.
        Dim results() As Object = Me.Invoke("PullHeldPersonOtherIDResponse", New Object() {PullRequest})
        Return CType(results(0),PullReply)
    End Function
    
    ''' <summary>
    ''' Same as the two-argument overload, with a Nothing user state.
    ''' </summary>
    Public Overloads Sub PullHeldPersonOtherIDResponseAsync(ByVal PullRequest As PullRequest)
        Me.PullHeldPersonOtherIDResponseAsync(PullRequest, Nothing)
    End Sub
    
    ''' <summary>
    ''' Works like SubmitAddPersonOtherIDAsync. The Out headers are applied to this instance's
    ''' header properties when the reply is processed.
    ''' </summary>
    Public Overloads Sub PullHeldPersonOtherIDResponseAsync(ByVal PullRequest As PullRequest, ByVal userState As Object)
        If (Me.PullHeldPersonOtherIDResponseOperationCompleted Is Nothing) Then
            Me.PullHeldPersonOtherIDResponseOperationCompleted = AddressOf Me.OnPullHeldPersonOtherIDResponseOperationCompleted
        End If
        Me.InvokeAsync("PullHeldPersonOtherIDResponse", New Object() {PullRequest}, Me.PullHeldPersonOtherIDResponseOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises PullHeldPersonOtherIDResponseCompleted only when a handler is attached. Otherwise the
    ''' outcome, errors included, is discarded.
    ''' </summary>
    Private Sub OnPullHeldPersonOtherIDResponseOperationCompleted(ByVal arg As Object)
        If (Not (Me.PullHeldPersonOtherIDResponseCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent PullHeldPersonOtherIDResponseCompleted(Me, New PullHeldPersonOtherIDResponseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' This operation has no SOAP header attributes, so it neither sends nor updates any header
    ''' property.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.courts.state.mn.us/IS/02/ReleaseHeldPersonOtherIDResponse", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ReleaseHeldPersonOtherIDResponse(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3")> ByVal ReleaseRequest As ReleaseRequest) As <System.Xml.Serialization.XmlElementAttribute("ReleaseReply", [Namespace]:="http://www.courts.state.mn.us/CourtXML/3")> ReleaseReply
        ' Element 0 is the ReleaseReply taken from the reply body.
        Dim results() As Object = Me.Invoke("ReleaseHeldPersonOtherIDResponse", New Object() {ReleaseRequest})
        Return CType(results(0),ReleaseReply)
    End Function
    
    ''' <summary>
    ''' Delegates with a Nothing user state.
    ''' </summary>
    Public Overloads Sub ReleaseHeldPersonOtherIDResponseAsync(ByVal ReleaseRequest As ReleaseRequest)
        Me.ReleaseHeldPersonOtherIDResponseAsync(ReleaseRequest, Nothing)
    End Sub
    
    ''' <summary>
    ''' Same pattern as the other async methods, with its own cached callback.
    ''' </summary>
    Public Overloads Sub ReleaseHeldPersonOtherIDResponseAsync(ByVal ReleaseRequest As ReleaseRequest, ByVal userState As Object)
        If (Me.ReleaseHeldPersonOtherIDResponseOperationCompleted Is Nothing) Then
            Me.ReleaseHeldPersonOtherIDResponseOperationCompleted = AddressOf Me.OnReleaseHeldPersonOtherIDResponseOperationCompleted
        End If
        Me.InvokeAsync("ReleaseHeldPersonOtherIDResponse", New Object() {ReleaseRequest}, Me.ReleaseHeldPersonOtherIDResponseOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Converts the base-class completion into ReleaseHeldPersonOtherIDResponseCompleted when
    ''' someone listens.
    ''' </summary>
    Private Sub OnReleaseHeldPersonOtherIDResponseOperationCompleted(ByVal arg As Object)
        If (Not (Me.ReleaseHeldPersonOtherIDResponseCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ReleaseHeldPersonOtherIDResponseCompleted(Me, New ReleaseHeldPersonOtherIDResponseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Cancels the pending async call started with the same userState. Its completed event then
    ''' reports the call as cancelled.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Decides whether a URL points to a service on this machine. Both the constructor and the Url
    ''' setter rely on it.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' A Nothing URL or the String.Empty instance counts as not local. Any other string is
        ' parsed by New Uri, which throws for relative or malformed text, so a bad URL makes the
        ' constructor or the Url setter throw.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class

''' <summary>
''' A SOAP header carrying one ID string. As a root element it is written with its namespace and is
''' never emitted as a nil element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3", IsNullable:=false)>  _
Public Class EFileID
    Inherits System.Web.Services.Protocols.SoapHeader
    
    Private idField As String
    
    ''' <summary>
    ''' On reading, it collects attributes on the header element that match no property. On writing,
    ''' it sends them back out, so extra attributes survive a round trip.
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
''' Detail element of a SOAP 1.2 fault. TypeName keeps the XML name "detail" while the VB name
''' differs from the SOAP 1.1 detail class below.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="detail", [Namespace]:="http://www.w3.org/2003/05/soap-envelope")>  _
Public Class detail1
    
    ''' <summary>
    ''' Child elements of any name are kept as raw XmlElement nodes, with no typed decoding.
    ''' </summary>
    Private anyField() As System.Xml.XmlElement
    
    Private anyAttrField() As System.Xml.XmlAttribute
    
    <System.Xml.Serialization.XmlAnyElementAttribute()>  _
    Public Property Any() As System.Xml.XmlElement()
        Get
            Return Me.anyField
        End Get
        Set
            Me.anyField = value
        End Set
    End Property
    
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
''' One Text entry of a SOAP 1.2 fault reason: the message text plus its language.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2003/05/soap-envelope")>  _
Public Class reasontext
    
    Private langField As String
    
    Private valueField As String
    
    ''' <summary>
    ''' Serialized as the qualified xml:lang attribute from the XML namespace, not as an unqualified
    ''' "lang".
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
    ''' Becomes the element's text content, not a child element.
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

''' <summary>
''' One link in the recursive SOAP 1.2 subcode chain. A Nothing Subcode ends the chain.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2003/05/soap-envelope")>  _
Public Class subcode
    
    Private valueField As System.Xml.XmlQualifiedName
    
    ''' <summary>
    ''' Each nested subcode refines the one above it. Walk Subcode until Nothing to read the whole
    ''' chain.
    ''' </summary>
    Private subcodeField As subcode
    
    Public Property Value() As System.Xml.XmlQualifiedName
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property
    
    Public Property Subcode() As subcode
        Get
            Return Me.subcodeField
        End Get
        Set
            Me.subcodeField = value
        End Set
    End Property
End Class

''' <summary>
''' Top-level SOAP 1.2 fault code: a qualified name plus an optional subcode chain.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2003/05/soap-envelope")>  _
Public Class faultcode
    
    Private valueField As System.Xml.XmlQualifiedName
    
    Private subcodeField As subcode
    
    Public Property Value() As System.Xml.XmlQualifiedName
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property
    
    Public Property Subcode() As subcode
        Get
            Return Me.subcodeField
        End Get
        Set
            Me.subcodeField = value
        End Set
    End Property
End Class

''' <summary>
''' SOAP 1.2 fault body. TypeName maps it to the element name "Fault" without clashing with the SOAP
''' 1.1 Fault class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="Fault", [Namespace]:="http://www.w3.org/2003/05/soap-envelope")>  _
Public Class Fault1
    
    Private codeField As faultcode
    
    Private reasonField() As reasontext
    
    Private nodeField As String
    
    Private roleField As String
    
    Private detailField As detail1
    
    Public Property Code() As faultcode
        Get
            Return Me.codeField
        End Get
        Set
            Me.codeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Each reasontext is written as a Text element inside Reason, one per language.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Text", IsNullable:=false)>  _
    Public Property Reason() As reasontext()
        Get
            Return Me.reasonField
        End Get
        Set
            Me.reasonField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Node and Role are plain strings, though typed in XML as anyURI. The serializer does not
    ''' parse them into Uri objects.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="anyURI")>  _
    Public Property Node() As String
        Get
            Return Me.nodeField
        End Get
        Set
            Me.nodeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="anyURI")>  _
    Public Property Role() As String
        Get
            Return Me.roleField
        End Get
        Set
            Me.roleField = value
        End Set
    End Property
    
    Public Property Detail() As detail1
        Get
            Return Me.detailField
        End Get
        Set
            Me.detailField = value
        End Set
    End Property
End Class

''' <summary>
''' Detail element of a SOAP 1.1 fault. Like detail1, it keeps arbitrary child elements and
''' attributes as raw XML.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.xmlsoap.org/soap/envelope/")>  _
Public Class detail
    
    Private anyField() As System.Xml.XmlElement
    
    Private anyAttrField() As System.Xml.XmlAttribute
    
    <System.Xml.Serialization.XmlAnyElementAttribute()>  _
    Public Property Any() As System.Xml.XmlElement()
        Get
            Return Me.anyField
        End Get
        Set
            Me.anyField = value
        End Set
    End Property
    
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
''' SOAP 1.1 fault body. Its children are written without a namespace, as the Unqualified forms
''' below specify.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.xmlsoap.org/soap/envelope/")>  _
Public Class Fault
    
    ''' <summary>
    ''' The fault code is a qualified name, so its prefix must resolve to a namespace in scope.
    ''' </summary>
    Private faultcodeField As System.Xml.XmlQualifiedName
    
    Private faultstringField As String
    
    Private faultactorField As String
    
    Private detailField As detail
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property faultcode() As System.Xml.XmlQualifiedName
        Get
            Return Me.faultcodeField
        End Get
        Set
            Me.faultcodeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property faultstring() As String
        Get
            Return Me.faultstringField
        End Get
        Set
            Me.faultstringField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="anyURI")>  _
    Public Property faultactor() As String
        Get
            Return Me.faultactorField
        End Get
        Set
            Me.faultactorField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property detail() As detail
        Get
            Return Me.detailField
        End Get
        Set
            Me.detailField = value
        End Set
    End Property
End Class

''' <summary>
''' The other-ID record sent inside AddPersonOtherID: the ID plus a type text and a type code text.
''' All three are unvalidated strings.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3")>  _
Public Class PersonOtherIDType
    
    Private idField As String
    
    Private iDTypeTextField As String
    
    Private iDTypeCodeTextField As String
    
    Public Property ID() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
    
    Public Property IDTypeText() As String
        Get
            Return Me.iDTypeTextField
        End Get
        Set
            Me.iDTypeTextField = value
        End Set
    End Property
    
    Public Property IDTypeCodeText() As String
        Get
            Return Me.iDTypeCodeTextField
        End Get
        Set
            Me.iDTypeCodeTextField = value
        End Set
    End Property
End Class

''' <summary>
''' Wraps a person ID. It is one of the two types allowed for AddPersonOtherID.Item, written as a
''' PersonID element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3")>  _
Public Class PersonIDType
    
    Private idField As String
    
    Public Property ID() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
End Class

''' <summary>
''' Wraps an integration ID. As AddPersonOtherID.Item it is written under the element name PartyKey.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3")>  _
Public Class IntegrationIDType
    
    Private idField As String
    
    Public Property ID() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
End Class

''' <summary>
''' Body-element form of the agency ID. The SubmittingAgencyORI class below is the separate SOAP
''' header form.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3")>  _
Public Class SubmittingAgencyORIType
    
    Private idField As String
    
    Public Property ID() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
End Class

''' <summary>
''' Body-element form of the e-file ID, distinct from the EFileID header class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3")>  _
Public Class EFileIDType
    
    Private idField As String
    
    Public Property ID() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
End Class

''' <summary>
''' Header returned by the pull operation. The client gets it through SubmittingAgencyORIValue after
''' the call.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3", IsNullable:=false)>  _
Public Class SubmittingAgencyORI
    Inherits System.Web.Services.Protocols.SoapHeader
    
    Private idField As String
    
    Private anyAttrField() As System.Xml.XmlAttribute
    
    Public Property ID() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
    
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
''' Header sent with every submit call, carrying a retrieval code string.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3", IsNullable:=false)>  _
Public Class HoldResponse
    Inherits System.Web.Services.Protocols.SoapHeader
    
    ''' <summary>
    ''' PullRequest also has a RetrievalCode string, but nothing here copies one into the other.
    ''' Callers must set each one themselves.
    ''' </summary>
    Private retrievalCodeField As String
    
    Private anyAttrField() As System.Xml.XmlAttribute
    
    Public Property RetrievalCode() As String
        Get
            Return Me.retrievalCodeField
        End Get
        Set
            Me.retrievalCodeField = value
        End Set
    End Property
    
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
''' Body of a submit request. AnonymousType means the XML type has no name of its own, and the
''' message is written as an AddPersonOtherID element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.courts.state.mn.us/CourtXML/3")>  _
Public Class AddPersonOtherID
    
    Private eFileIDField As EFileIDType
    
    Private submittingAgencyORIField As SubmittingAgencyORIType
    
    ''' <summary>
    ''' Holds either an IntegrationIDType or a PersonIDType. Declared as Object so one property can
    ''' carry either choice.
    ''' </summary>
    Private itemField As Object
    
    Private personOtherIDField As PersonOtherIDType
    
    Private schemaVersionField As String
    
    Private messageProducedDateTimeField As Date
    
    Private messageProducedDateTimeFieldSpecified As Boolean
    
    Public Property EFileID() As EFileIDType
        Get
            Return Me.eFileIDField
        End Get
        Set
            Me.eFileIDField = value
        End Set
    End Property
    
    Public Property SubmittingAgencyORI() As SubmittingAgencyORIType
        Get
            Return Me.submittingAgencyORIField
        End Get
        Set
            Me.submittingAgencyORIField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The element name follows the runtime type: an IntegrationIDType is written as PartyKey and a
    ''' PersonIDType as PersonID. A value of any other type cannot be serialized, and Nothing writes
    ''' no element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("PartyKey", GetType(IntegrationIDType)),  _
     System.Xml.Serialization.XmlElementAttribute("PersonID", GetType(PersonIDType))>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
    
    Public Property PersonOtherID() As PersonOtherIDType
        Get
            Return Me.personOtherIDField
        End Get
        Set
            Me.personOtherIDField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written as an attribute of the root element. A Nothing value leaves the attribute out.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property schemaVersion() As String
        Get
            Return Me.schemaVersionField
        End Get
        Set
            Me.schemaVersionField = value
        End Set
    End Property
    
    ''' <summary>
    ''' A Date is a value type and cannot be Nothing. Whether this attribute is written depends only
    ''' on messageProducedDateTimeSpecified.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property messageProducedDateTime() As Date
        Get
            Return Me.messageProducedDateTimeField
        End Get
        Set
            Me.messageProducedDateTimeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The serializer writes messageProducedDateTime only when this is True, and sets it when
    ''' reading a message that has the attribute. Setting only the date, and leaving this False,
    ''' sends no timestamp.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property messageProducedDateTimeSpecified() As Boolean
        Get
            Return Me.messageProducedDateTimeFieldSpecified
        End Get
        Set
            Me.messageProducedDateTimeFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' Body of a pull request: the retrieval code plus the same schemaVersion and timestamp attributes
''' as AddPersonOtherID.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.courts.state.mn.us/CourtXML/3")>  _
Public Class PullRequest
    
    ''' <summary>
    ''' Sent as a child element. The pull call's reply headers then fill EFileIDValue and
    ''' SubmittingAgencyORIValue on the client.
    ''' </summary>
    Private retrievalCodeField As String
    
    Private schemaVersionField As String
    
    Private messageProducedDateTimeField As Date
    
    Private messageProducedDateTimeFieldSpecified As Boolean
    
    Public Property RetrievalCode() As String
        Get
            Return Me.retrievalCodeField
        End Get
        Set
            Me.retrievalCodeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property schemaVersion() As String
        Get
            Return Me.schemaVersionField
        End Get
        Set
            Me.schemaVersionField = value
        End Set
    End Property
    
    ''' <summary>
    ''' As in AddPersonOtherID, this attribute is written only when messageProducedDateTimeSpecified
    ''' is True.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property messageProducedDateTime() As Date
        Get
            Return Me.messageProducedDateTimeField
        End Get
        Set
            Me.messageProducedDateTimeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property messageProducedDateTimeSpecified() As Boolean
        Get
            Return Me.messageProducedDateTimeFieldSpecified
        End Get
        Set
            Me.messageProducedDateTimeFieldSpecified = value
        End Set
    End Property
End Class
