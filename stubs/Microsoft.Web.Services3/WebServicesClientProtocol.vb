' A stand-in for WSE 3.0 (Microsoft.Web.Services3): the base class of the WSE proxies. Each call
' carries the request context's UsernameTokens in a WS-Security header (a SendHashed password as the
' UsernameToken profile's digest, with its Nonce and Created) and WS-Addressing headers, and goes
' to the Destination's via address when one is set.
Public Class WebServicesClientProtocol
    Inherits SoapHttpClientProtocol

    Private Const WsseNamespace As String = "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-secext-1.0.xsd"
    Private Const PasswordTextType As String = "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-username-token-profile-1.0#PasswordText"
    Private Const PasswordDigestType As String = "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-username-token-profile-1.0#PasswordDigest"
    Private Const WsuNamespace As String = "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-utility-1.0.xsd"
    Private Const WsaNamespace As String = "http://schemas.xmlsoap.org/ws/2004/08/addressing"

    Private lastResponseContext As SoapContext

    Public ReadOnly Property RequestSoapContext As New SoapContext()

    ''' <summary>
    ''' WSE 3.0 fills the response context from the reply's security and addressing headers, but
    ''' this stub sets a new, empty SoapContext for each response and reads nothing into it.
    ''' </summary>
    Public ReadOnly Property ResponseSoapContext As SoapContext
        Get
            Return lastResponseContext
        End Get
    End Property

    Protected Overrides Function GetWebRequest(uri As Uri) As WebRequest
        Dim destination = RequestSoapContext.Addressing.Destination
        Return MyBase.GetWebRequest(If(destination Is Nothing, uri, destination.Via))
    End Function

    Protected Overrides Function GetWriterForMessage(message As SoapClientMessage, bufferSize As Integer) As XmlWriter
        Dim document As New XmlDocument()
        ' WSE 3.0 adds a wsu:Timestamp to the Security header by default, but this stub writes
        ' none.
        Dim security = NewElement(document, "wsse", "Security", WsseNamespace, Nothing)
        For Each token In RequestSoapContext.Security.Tokens
            Dim usernameToken = AddElement(security, "wsse", "UsernameToken", WsseNamespace, Nothing)
            AddElement(usernameToken, "wsse", "Username", WsseNamespace, token.Username)
            If token.PasswordOption = PasswordOption.SendHashed Then
                Dim nonce(15) As Byte
                Using random = RandomNumberGenerator.Create()
                    random.GetBytes(nonce)
                End Using
                Dim created = DateTime.UtcNow.ToString("yyyy-MM-dd\THH:mm:ss\Z")
                Dim digest As Byte()
                Using hash = SHA1.Create()
                    digest = hash.ComputeHash(nonce.Concat(Text.Encoding.UTF8.GetBytes(created & token.Password)).ToArray())
                End Using
                AddElement(usernameToken, "wsse", "Password", WsseNamespace, Convert.ToBase64String(digest)).SetAttribute("Type", PasswordDigestType)
                AddElement(usernameToken, "wsse", "Nonce", WsseNamespace, Convert.ToBase64String(nonce))
                AddElement(usernameToken, "wsu", "Created", WsuNamespace, created)
            Else
                AddElement(usernameToken, "wsse", "Password", WsseNamespace, token.Password).SetAttribute("Type", PasswordTextType)
            End If
        Next
        Dim addressing = RequestSoapContext.Addressing
        Dim headers As New List(Of XmlElement) From {
            security,
            NewElement(document, "wsa", "Action", WsaNamespace, message.Action),
            NewElement(document, "wsa", "MessageID", WsaNamespace, "urn:uuid:" & Guid.NewGuid().ToString()),
            NewElement(document, "wsa", "To", WsaNamespace, If(addressing.Destination Is Nothing, Url, addressing.Destination.Address.OriginalString))}
        If addressing.ReplyTo IsNot Nothing Then
            Dim replyTo = NewElement(document, "wsa", "ReplyTo", WsaNamespace, Nothing)
            AddElement(replyTo, "wsa", "Address", WsaNamespace, addressing.ReplyTo.Address.OriginalString)
            headers.Add(replyTo)
        End If
        For Each header In headers
            message.Headers.Add(New SoapUnknownHeader With {.Element = header})
        Next
        Return MyBase.GetWriterForMessage(message, bufferSize)
    End Function

    Protected Overrides Function GetReaderForMessage(message As SoapClientMessage, bufferSize As Integer) As XmlReader
        lastResponseContext = New SoapContext()
        Return MyBase.GetReaderForMessage(message, bufferSize)
    End Function

    Private Shared Function NewElement(document As XmlDocument, prefix As String, name As String, ns As String, text As String) As XmlElement
        Dim element = document.CreateElement(prefix, name, ns)
        If text IsNot Nothing Then element.InnerText = text
        Return element
    End Function

    Private Shared Function AddElement(parent As XmlElement, prefix As String, name As String, ns As String, text As String) As XmlElement
        Return CType(parent.AppendChild(NewElement(parent.OwnerDocument, prefix, name, ns, text)), XmlElement)
    End Function
End Class
