' Defines the XML-serializable SOAP messages and asynchronous-completion types for a client of a
' person "other ID" service. An AddPersonOtherID body is submitted, and its completion yields a
' Boolean. A HoldResponse header carries a RetrievalCode string, and PullRequest and PullReply
' carry a string of the same name. PullReply returns a MessageID plus either an
' AddPersonOtherIDResponse (accepted or rejected) or a SOAP 1.1 or 1.2 fault, and ReleaseRequest
' and ReleaseReply carry a MessageID of the same anyURI type. The message classes hold only fields
' behind pass-through properties; XmlSerializer maps each property to an element or attribute
' through its attributes.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace PersonOtherIDService
    
    ''' <summary>
    ''' SOAP 1.2 fault subcode in the 1.2 envelope namespace. Value holds a namespace-qualified code
    ''' and Subcode nests the next level, so a chain of any depth is read or written as nested
    ''' Subcode elements.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2003/05/soap-envelope")>  _
    Public Class subcode
        
        Private valueField As System.Xml.XmlQualifiedName
        
        ''' <summary>
        ''' Self-referencing link. For example, Value a with a Subcode whose Value is b and whose
        ''' Subcode is Nothing serializes as two nested levels. Instances must form a finite chain,
        ''' because the serializer follows Subcode until it reaches Nothing.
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
    ''' Top-level SOAP 1.2 fault Code with the same Value/Subcode shape as subcode. As its own type
    ''' it maps to the outer Code element, and only its Subcode property enters the recursive
    ''' subcode chain.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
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
    ''' SOAP 1.2 fault body. TypeName "Fault" gives it the schema name Fault in the 1.2 namespace,
    ''' while the class name Fault1 stays distinct from the SOAP 1.1 Fault class below. PullReply
    ''' tells the two apart only by the namespace of the element it reads.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="Fault", [Namespace]:="http://www.w3.org/2003/05/soap-envelope")>  _
    Public Class Fault1
        
        Private codeField As faultcode
        
        ''' <summary>
        ''' One entry per Reason Text element. The entry type is declared elsewhere and is only
        ''' referenced here.
        ''' </summary>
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
        ''' Written as a Reason wrapper element holding one Text element per array entry. IsNullable
        ''' false means entries are never marked with xsi:nil.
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
        ''' Node and Role are plain strings tagged anyURI, and the text is carried as given. This
        ''' class applies no URI checks.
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
    ''' SOAP 1.1 fault detail in the 1.1 envelope namespace. Any and AnyAttr collect the child
    ''' elements and attributes as raw XmlElement and XmlAttribute nodes. Application-specific
    ''' detail content therefore survives a read without needing a typed class.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.xmlsoap.org/soap/envelope/")>  _
    Public Class detail
        
        Private anyField() As System.Xml.XmlElement
        
        Private anyAttrField() As System.Xml.XmlAttribute
        
        ''' <summary>
        ''' XmlAnyElement takes every child element that no other member maps, which here is all of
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
        ''' XmlAnyAttribute takes every attribute on the detail element that no other member maps.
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
    ''' SOAP 1.1 fault. Each property uses unqualified form, so faultcode, faultstring, faultactor
    ''' and detail are written without a namespace. The Fault element itself sits in the 1.1
    ''' envelope namespace, matching the SOAP 1.1 layout.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.xmlsoap.org/soap/envelope/")>  _
    Public Class Fault
        
        Private faultcodeField As System.Xml.XmlQualifiedName
        
        Private faultstringField As String
        
        Private faultactorField As String
        
        Private detailField As detail
        
        ''' <summary>
        ''' Held as an XmlQualifiedName. Its prefix is resolved against in-scope namespace
        ''' declarations on read, and it is written as a prefixed name on output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property faultcode() As System.Xml.XmlQualifiedName
            Get
                Return Me.faultcodeField
            End Get
            Set
                Me.faultcodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Human-readable fault text; Nothing omits the element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property faultstring() As String
            Get
                Return Me.faultstringField
            End Get
            Set
                Me.faultstringField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Tagged anyURI but stored as a plain String, so the value passes through unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="anyURI")>  _
        Public Property faultactor() As String
            Get
                Return Me.faultactorField
            End Get
            Set
                Me.faultactorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property has the same name as its type. It holds the open-content detail class
        ''' declared above.
        ''' </summary>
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
    ''' Identifier payload of an add request. ID is the identifier value, and IDTypeText and
    ''' IDTypeCodeText describe its kind. All three are free strings with no checks here.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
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
    ''' One of four single-ID wrappers with the same shape. Because they are separate types, a
    ''' choice property can take its element name from the runtime type of the value assigned.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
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
    ''' AddPersonOtherID.Item maps this type to the PartyKey element, so assigning one there writes
    ''' PartyKey.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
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
    ''' Body-level agency identifier used by AddPersonOtherID and the add response. It is separate
    ''' from the SubmittingAgencyORI header class below, which has the same ID plus open attributes.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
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
    ''' EFileID wrapper carried by both AddPersonOtherID and PullReplyAddPersonOtherIDResponse.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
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
    ''' SOAP header class. Inheriting SoapHeader lets a web service proxy send it as a header
    ''' element rooted in the service namespace. IsNullable false on the root means it is never
    ''' written as a nil element.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3", IsNullable:=false)>  _
    Public Class SubmittingAgencyORI
        Inherits SoapHeader
        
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
        
        ''' <summary>
        ''' Keeps any extra attributes found on the header element when it is read, so unknown
        ''' attributes are not dropped.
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
    ''' Header class whose RetrievalCode string has the same name and type as the element that
    ''' PullRequest and PullReply carry. It uses the same open-attribute pattern as
    ''' SubmittingAgencyORI.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.courts.state.mn.us/CourtXML/3", IsNullable:=false)>  _
    Public Class HoldResponse
        Inherits SoapHeader
        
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
    ''' Request body. AnonymousType means its schema type has no name of its own, so the element
    ''' name comes from where it is used. It holds filing and agency IDs, the person choice in Item,
    ''' the new identifier and two optional root attributes.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.courts.state.mn.us/CourtXML/3")>  _
    Public Class AddPersonOtherID
        
        Private eFileIDField As EFileIDType
        
        Private submittingAgencyORIField As SubmittingAgencyORIType
        
        ''' <summary>
        ''' Declared Object because the schema offers a choice. It holds either an IntegrationIDType
        ''' or a PersonIDType.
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
        ''' The serializer chooses the element name from the runtime type: an IntegrationIDType
        ''' writes PartyKey and a PersonIDType writes PersonID. On read, each name creates that
        ''' type. Assigning any other type makes serialization throw an InvalidOperationException,
        ''' and Nothing omits the element.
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
        ''' Written as an attribute on the root element; Nothing omits it.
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
        ''' A Date cannot be Nothing, so the serializer relies on the Specified companion below. The
        ''' attribute is written only when messageProducedDateTimeSpecified is True, and on read the
        ''' flag is set True when the attribute is present. For example, setting a time but leaving
        ''' Specified False sends no timestamp.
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
        ''' XmlIgnore keeps this flag out of the XML. The serializer pairs it with
        ''' messageProducedDateTime through the Specified name suffix.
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
    ''' Request body to fetch a held message. It holds only RetrievalCode, plus the same
    ''' schemaVersion and optional-timestamp attribute pattern as AddPersonOtherID.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.courts.state.mn.us/CourtXML/3")>  _
    Public Class PullRequest
        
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
    ''' Reply to a pull. Besides RetrievalCode and MessageID, it reports message counts, and Item
    ''' carries the pulled content: an add response or a fault.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.courts.state.mn.us/CourtXML/3")>  _
    Public Class PullReply
        
        Private retrievalCodeField As String
        
        Private remainingMessagesCountField As Integer
        
        Private messageIDField As String
        
        Private messagePulledCountField As Integer
        
        Private messagePulledCountFieldSpecified As Boolean
        
        Private itemField As Object
        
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
        
        ''' <summary>
        ''' An Integer with no Specified companion, so it is always written (0 when unset), and a
        ''' missing element reads as 0.
        ''' </summary>
        Public Property RemainingMessagesCount() As Integer
            Get
                Return Me.remainingMessagesCountField
            End Get
            Set
                Me.remainingMessagesCountField = value
            End Set
        End Property
        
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
        ''' Optional count, written only when MessagePulledCountSpecified is True.
        ''' </summary>
        Public Property MessagePulledCount() As Integer
            Get
                Return Me.messagePulledCountField
            End Get
            Set
                Me.messagePulledCountField = value
            End Set
        End Property
        
        ''' <summary>
        ''' On read, this flag tells an absent MessagePulledCount apart from a real 0.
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
        ''' Three choices. AddPersonOtherIDResponse maps to PullReplyAddPersonOtherIDResponse, and
        ''' two elements both named Fault differ only by namespace. A Fault in the SOAP 1.1
        ''' namespace reads as Fault and one in the 1.2 namespace reads as Fault1, so callers test
        ''' the runtime type before casting, e.g. TypeOf reply.Item Is Fault1.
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
    ''' Result of the add request inside a PullReply. It repeats EFileID and SubmittingAgencyORI,
    ''' and Item holds the outcome.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.courts.state.mn.us/CourtXML/3")>  _
    Public Class PullReplyAddPersonOtherIDResponse
        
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
        ''' AcceptedByCourt maps to the AcceptedByCourt class and Rejected to the Rejected class.
        ''' Because Item is a single Object, at most one outcome is held, and Nothing writes
        ''' neither.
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
    ''' Accepted outcome. Item identifies the person by either a PartyKey or a PersonID element.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.courts.state.mn.us/CourtXML/3")>  _
    Public Class PullReplyAddPersonOtherIDResponseAcceptedByCourt
        
        Private itemField As Object
        
        ''' <summary>
        ''' PartyKey here maps to its own nested type with a positiveInteger ID, not to
        ''' IntegrationIDType as in the request. Code reading a reply must therefore test for
        ''' PullReplyAddPersonOtherIDResponseAcceptedByCourtPartyKey.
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
    
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.courts.state.mn.us/CourtXML/3")>  _
    Public Class PullReplyAddPersonOtherIDResponseAcceptedByCourtPartyKey
        
        Private idField As String
        
        ''' <summary>
        ''' Stored as a String even though the schema type is positiveInteger, so the text is
        ''' carried as-is. Parse it if a number is needed.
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
    ''' Rejected outcome: zero or more ReasonText entries and one free-text comment.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.courts.state.mn.us/CourtXML/3")>  _
    Public Class PullReplyAddPersonOtherIDResponseRejected
        
        Private reasonTextField() As PullReplyAddPersonOtherIDResponseRejectedReasonText
        
        Private commentTextField As String
        
        ''' <summary>
        ''' XmlElement on an array writes each entry as a sibling ReasonText element with no
        ''' wrapper. Nothing or an empty array writes none.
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
    ''' One rejection reason: code is an attribute and Value is the element's text content. For
    ''' example, a ReasonText with code attribute "X" and text "bad" reads as code = "X" and Value =
    ''' "bad".
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.courts.state.mn.us/CourtXML/3")>  _
    Public Class PullReplyAddPersonOtherIDResponseRejectedReasonText
        
        Private codeField As String
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property code() As String
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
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
    ''' Request body naming a message by MessageID, the same anyURI-typed string that PullReply
    ''' carries.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.courts.state.mn.us/CourtXML/3")>  _
    Public Class ReleaseRequest
        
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
    ''' Reply to a release. It carries a MessageID and reports the outcome in MessageReleased.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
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
        ''' A Boolean with no Specified companion, so it is always written. A missing element also
        ''' reads as False.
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
    ''' Handler signature for completion of the asynchronous pull call; e carries the PullReply or
    ''' the error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub PullHeldPersonOtherIDResponseCompletedEventHandler(ByVal sender As Object, ByVal e As PullHeldPersonOtherIDResponseCompletedEventArgs)
    
    ''' <summary>
    ''' Completion data for an asynchronous pull. The base class stores the error, cancellation flag
    ''' and user state, and Result unwraps the reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PullHeldPersonOtherIDResponseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results array from the asynchronous invocation; only index 0 is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in the same assembly can construct it. The three trailing arguments
        ''' go straight to AsyncCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As PullReply
            Get
                ' RaiseExceptionIfNecessary throws first: a TargetInvocationException wrapping
                ' Error when the call failed, or an InvalidOperationException when it was
                ' cancelled. Result is therefore only reachable for a successful call.
                Me.RaiseExceptionIfNecessary
                ' Casts the first result to PullReply; a Nothing result stays Nothing.
                Return CType(Me.results(0),PullReply)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for completion of the asynchronous release call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub ReleaseHeldPersonOtherIDResponseCompletedEventHandler(ByVal sender As Object, ByVal e As ReleaseHeldPersonOtherIDResponseCompletedEventArgs)
    
    ''' <summary>
    ''' Same pattern as the pull completion, but Result yields a ReleaseReply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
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
                ' Same error and cancellation check as in the pull case, done before touching the
                ' results.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ReleaseReply)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for completion of the asynchronous add submission.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub SubmitAddPersonOtherIDCompletedEventHandler(ByVal sender As Object, ByVal e As SubmitAddPersonOtherIDCompletedEventArgs)
    
    ''' <summary>
    ''' Same pattern again, but the submission's outcome is a Boolean rather than a message object.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SubmitAddPersonOtherIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Under VB conversion rules a Nothing first result converts to False, so False can
                ' mean either a false reply or no value. Errors and cancellation have already
                ' thrown on the line above.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
End Namespace
