' Defines the XML-serializable message shapes for pulling held person-other-ID responses and
' releasing them, plus the event arguments and delegates that report asynchronous web-service
' calls finishing. XmlSerializer maps each class to an element in the class's XML namespace. A
' PullReply carries a MessageID and, in Item, either an AddPersonOtherIDResponse or a SOAP fault;
' the response in turn holds either an acceptance or a rejection. ReleaseRequest and ReleaseReply
' carry a MessageID of the same anyURI type as PullReply. Optional value-type fields pair with a
' Specified flag that decides whether they appear in the XML.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' Root reply to a pull; because the type is anonymous, its element name comes from the element
''' that uses it rather than from a named schema type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.courts.state.mn.us/CourtXML/3")>  _
Public Class PullReply
    
    Private retrievalCodeField As String
    
    ''' <summary>
    ''' Has no Specified partner, so it is always written; a reply missing the element reads back as
    ''' 0, the same as an explicit zero.
    ''' </summary>
    Private remainingMessagesCountField As Integer
    
    Private messageIDField As String
    
    Private messagePulledCountField As Integer
    
    ''' <summary>
    ''' XmlSerializer writes MessagePulledCount only when this is True, and sets it True when
    ''' reading a reply that contains the element. For example, setting the count to 3 without
    ''' setting this flag produces no MessagePulledCount element.
    ''' </summary>
    Private messagePulledCountFieldSpecified As Boolean
    
    ''' <summary>
    ''' Holds exactly one of the three choice types listed on Item, or Nothing when the reply has
    ''' none of those elements.
    ''' </summary>
    Private itemField As Object
    
    Private schemaVersionField As String
    
    Private messageProducedDateTimeField As Date
    
    ''' <summary>
    ''' Controls whether the messageProducedDateTime attribute is emitted; with it False the
    ''' attribute is omitted even if a date was assigned, and on reading it stays False when the
    ''' attribute is absent.
    ''' </summary>
    Private messageProducedDateTimeFieldSpecified As Boolean
    
    Public Property RetrievalCode() As String
        Get
            Return Me.retrievalCodeField
        End Get
        Set
            Me.retrievalCodeField = value
        End Set
    End Property
    
    Public Property RemainingMessagesCount() As Integer
        Get
            Return Me.remainingMessagesCountField
        End Get
        Set
            Me.remainingMessagesCountField = value
        End Set
    End Property
    
    ''' <summary>
    ''' anyURI tells the serializer the schema type; the value remains an ordinary String on the
    ''' .NET side.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="anyURI")>  _
    Public Property MessageID() As String
        Get
            Return Me.messageIDField
        End Get
        Set
            Me.messageIDField = value
        End Set
    End Property
    
    Public Property MessagePulledCount() As Integer
        Get
            Return Me.messagePulledCountField
        End Get
        Set
            Me.messagePulledCountField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps the flag itself out of the XML; the serializer finds it by the "Specified"
    ''' name suffix.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property MessagePulledCountSpecified() As Boolean
        Get
            Return Me.messagePulledCountFieldSpecified
        End Get
        Set
            Me.messagePulledCountFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' On reading, the element name and namespace choose the object type. AddPersonOtherIDResponse
    ''' becomes PullReplyAddPersonOtherIDResponse. A Fault in the SOAP 1.1 envelope namespace
    ''' becomes Fault, and a Fault in the SOAP 1.2 envelope namespace becomes Fault1. Callers must
    ''' test the runtime type with TypeOf. On writing, the runtime type picks the element, so
    ''' assigning any other type makes serialization fail.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("AddPersonOtherIDResponse", GetType(PullReplyAddPersonOtherIDResponse)),  _
     System.Xml.Serialization.XmlElementAttribute("Fault", GetType(Fault), [Namespace]:="http://schemas.xmlsoap.org/soap/envelope/"),  _
     System.Xml.Serialization.XmlElementAttribute("Fault", GetType(Fault1), [Namespace]:="http://www.w3.org/2003/05/soap-envelope")>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written as an attribute on the reply element; a Nothing value omits the attribute.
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
    ''' Same Specified pattern as MessagePulledCountSpecified, applied to the date attribute.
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
''' The response body carried inside PullReply.Item, identifying the filing and submitting agency
''' and giving the court's outcome.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.courts.state.mn.us/CourtXML/3")>  _
Public Class PullReplyAddPersonOtherIDResponse
    
    ''' <summary>
    ''' Both identifier elements are nested objects whose types are declared outside this file; a
    ''' Nothing value omits the element.
    ''' </summary>
    Private eFileIDField As EFileIDType
    
    Private submittingAgencyORIField As SubmittingAgencyORIType
    
    Private itemField As Object
    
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
    ''' Outcome choice: an AcceptedByCourt element yields the accepted type and a Rejected element
    ''' yields the rejected type, so exactly one of the two is present when the element exists.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("AcceptedByCourt", GetType(PullReplyAddPersonOtherIDResponseAcceptedByCourt)),  _
     System.Xml.Serialization.XmlElementAttribute("Rejected", GetType(PullReplyAddPersonOtherIDResponseRejected))>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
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

''' <summary>
''' Accepted outcome; its single Item holds whichever identifier the reply supplied.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.courts.state.mn.us/CourtXML/3")>  _
Public Class PullReplyAddPersonOtherIDResponseAcceptedByCourt
    
    Private itemField As Object
    
    ''' <summary>
    ''' A PartyKey element yields the nested PartyKey class, and a PersonID element yields
    ''' PersonIDType, so callers must check which one arrived before reading it.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("PartyKey", GetType(PullReplyAddPersonOtherIDResponseAcceptedByCourtPartyKey)),  _
     System.Xml.Serialization.XmlElementAttribute("PersonID", GetType(PersonIDType))>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.courts.state.mn.us/CourtXML/3")>  _
Public Class PullReplyAddPersonOtherIDResponseAcceptedByCourtPartyKey
    
    Private idField As String
    
    ''' <summary>
    ''' The positiveInteger schema type is kept as a String, so the value can be stored and compared
    ''' without numeric conversion.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="positiveInteger")>  _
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
''' Rejected outcome, carrying zero or more coded reasons and an optional free-text comment.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.courts.state.mn.us/CourtXML/3")>  _
Public Class PullReplyAddPersonOtherIDResponseRejected
    
    Private reasonTextField() As PullReplyAddPersonOtherIDResponseRejectedReasonText
    
    Private commentTextField As String
    
    ''' <summary>
    ''' With XmlElement on an array, each entry becomes a repeated ReasonText element directly under
    ''' Rejected, with no wrapper element; a Nothing array writes no ReasonText elements.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ReasonText")>  _
    Public Property ReasonText() As PullReplyAddPersonOtherIDResponseRejectedReasonText()
        Get
            Return Me.reasonTextField
        End Get
        Set
            Me.reasonTextField = value
        End Set
    End Property
    
    Public Property CommentText() As String
        Get
            Return Me.commentTextField
        End Get
        Set
            Me.commentTextField = value
        End Set
    End Property
End Class

''' <summary>
''' One rejection reason, serialized as a ReasonText element with a code attribute and text content.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.courts.state.mn.us/CourtXML/3")>  _
Public Class PullReplyAddPersonOtherIDResponseRejectedReasonText
    
    Private codeField As String
    
    Private valueField As String
    
    ''' <summary>
    ''' Written as the code attribute; a Nothing value omits it.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property code() As String
        Get
            Return Me.codeField
        End Get
        Set
            Me.codeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlText makes this the element's inner text rather than a child element, so the output reads
    ''' as a ReasonText element whose code attribute is followed by the text.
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
''' Request naming the pulled message to release, identified by the MessageID received in a
''' PullReply.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.courts.state.mn.us/CourtXML/3")>  _
Public Class ReleaseRequest
    
    ''' <summary>
    ''' Same anyURI-typed identifier as PullReply.MessageID, so the value can be passed across
    ''' unchanged.
    ''' </summary>
    Private messageIDField As String
    
    Private schemaVersionField As String
    
    Private messageProducedDateTimeField As Date
    
    Private messageProducedDateTimeFieldSpecified As Boolean
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="anyURI")>  _
    Public Property MessageID() As String
        Get
            Return Me.messageIDField
        End Get
        Set
            Me.messageIDField = value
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

''' <summary>
''' Reply to a release, echoing the message identifier and reporting whether the release took
''' effect.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.courts.state.mn.us/CourtXML/3")>  _
Public Class ReleaseReply
    
    Private messageIDField As String
    
    Private messageReleasedField As Boolean
    
    Private schemaVersionField As String
    
    Private messageProducedDateTimeField As Date
    
    Private messageProducedDateTimeFieldSpecified As Boolean
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="anyURI")>  _
    Public Property MessageID() As String
        Get
            Return Me.messageIDField
        End Get
        Set
            Me.messageIDField = value
        End Set
    End Property
    
    ''' <summary>
    ''' A plain Boolean without a Specified flag, so it is always written; a reply without the
    ''' element reads back as False.
    ''' </summary>
    Public Property MessageReleased() As Boolean
        Get
            Return Me.messageReleasedField
        End Get
        Set
            Me.messageReleasedField = value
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

''' <summary>
''' Completion data for the asynchronous submit call, exposing the service's Boolean answer.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class SubmitAddPersonOtherIDCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Raw return values from the web-service invocation; only the first entry is read.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend limits construction to this assembly; error, cancellation and caller state go to the
    ''' base class.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            ' Throws before any value is read if the call failed or was cancelled, so Result never
            ' returns a value from an unsuccessful call.
            Me.RaiseExceptionIfNecessary
            ' With Option Strict Off this conversion is explicit anyway; a Nothing first entry
            ' converts to False.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

''' <summary>
''' Completion data for the asynchronous pull call, exposing the PullReply.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class PullHeldPersonOtherIDResponseCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As PullReply
        Get
            Me.RaiseExceptionIfNecessary
            ' Returns Nothing if the first result entry is Nothing; callers should still inspect
            ' Item for a fault.
            Return CType(Me.results(0),PullReply)
        End Get
    End Property
End Class

''' <summary>
''' Completion data for the asynchronous release call, exposing the ReleaseReply.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ReleaseHeldPersonOtherIDResponseCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As ReleaseReply
        Get
            Me.RaiseExceptionIfNecessary
            ' Reached only after the base class has confirmed that the call had no error and was
            ' not cancelled.
            Return CType(Me.results(0),ReleaseReply)
        End Get
    End Property
End Class

''' <summary>
''' Handler signature for the submit completion; e.Result rethrows any call error, so read e.Error
''' or e.Cancelled first to avoid the exception.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
Public Delegate Sub SubmitAddPersonOtherIDCompletedEventHandler(ByVal sender As Object, ByVal e As SubmitAddPersonOtherIDCompletedEventArgs)

''' <summary>
''' Handler signature for the pull completion, receiving the PullReply through e.Result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
Public Delegate Sub PullHeldPersonOtherIDResponseCompletedEventHandler(ByVal sender As Object, ByVal e As PullHeldPersonOtherIDResponseCompletedEventArgs)

''' <summary>
''' Handler signature for the release completion, receiving the ReleaseReply through e.Result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
Public Delegate Sub ReleaseHeldPersonOtherIDResponseCompletedEventHandler(ByVal sender As Object, ByVal e As ReleaseHeldPersonOtherIDResponseCompletedEventArgs)
