' A stand-in for WSE 3.0 (Microsoft.Web.Services3): the base class of the WSE proxies. Each call
' carries the request context's UsernameTokens in a WS-Security header and WS-Addressing headers,
' and goes to the Destination's via address when one is set.
Public Class WebServicesClientProtocol
    Inherits SoapHttpClientProtocol

    Private Const WsseNamespace As String = "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-secext-1.0.xsd"
    Private Const PasswordTextType As String = "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-username-token-profile-1.0#PasswordText"
    Private Const WsaNamespace As String = "http://schemas.xmlsoap.org/ws/2004/08/addressing"

    Private lastResponseContext As SoapContext

    Public ReadOnly Property RequestSoapContext As New SoapContext()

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
        Dim security = document.CreateElement("wsse", "Security", WsseNamespace)
        For Each token In RequestSoapContext.Security.Tokens
            Dim usernameToken = AddElement(security, "wsse", "UsernameToken", WsseNamespace, Nothing)
            AddElement(usernameToken, "wsse", "Username", WsseNamespace, token.Username)
            AddElement(usernameToken, "wsse", "Password", WsseNamespace, token.Password).SetAttribute("Type", PasswordTextType)
        Next
        Dim addressing = RequestSoapContext.Addressing
        ' The WS-Addressing headers are built under one element, then each goes out on its own.
        Dim headers = document.CreateElement("Headers")
        AddElement(headers, "wsa", "Action", WsaNamespace, message.Action)
        AddElement(headers, "wsa", "MessageID", WsaNamespace, "urn:uuid:" & Guid.NewGuid().ToString())
        AddElement(headers, "wsa", "To", WsaNamespace, If(addressing.Destination Is Nothing, Url, addressing.Destination.Address.OriginalString))
        If addressing.ReplyTo IsNot Nothing Then
            AddElement(AddElement(headers, "wsa", "ReplyTo", WsaNamespace, Nothing), "wsa", "Address", WsaNamespace, addressing.ReplyTo.Address.OriginalString)
        End If
        message.Headers.Add(New SoapUnknownHeader With {.Element = security})
        For Each header As XmlElement In headers.ChildNodes
            message.Headers.Add(New SoapUnknownHeader With {.Element = header})
        Next
        Return MyBase.GetWriterForMessage(message, bufferSize)
    End Function

    Protected Overrides Function GetReaderForMessage(message As SoapClientMessage, bufferSize As Integer) As XmlReader
        lastResponseContext = New SoapContext()
        Return MyBase.GetReaderForMessage(message, bufferSize)
    End Function

    Private Shared Function AddElement(parent As XmlElement, prefix As String, name As String, ns As String, text As String) As XmlElement
        Dim child = parent.OwnerDocument.CreateElement(prefix, name, ns)
        If text IsNot Nothing Then child.InnerText = text
        parent.AppendChild(child)
        Return child
    End Function
End Class
