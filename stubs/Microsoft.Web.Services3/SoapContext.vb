' A stand-in for WSE 3.0 (Microsoft.Web.Services3): what a call carries besides its body, the
' security tokens and the WS-Addressing headers.
Public Class SoapContext
    Public ReadOnly Property Security As New SecurityHeader()
    Public ReadOnly Property Addressing As New AddressingHeaders()
End Class

Namespace Security
    Public Class SecurityHeader
        Public ReadOnly Property Tokens As New List(Of UsernameToken)
    End Class
End Namespace

Namespace Security.Tokens
    ''' <summary>
    ''' This stub has only SendPlainText and SendHashed, while WSE 3.0's PasswordOption also has
    ''' SendNone.
    ''' </summary>
    Public Enum PasswordOption
        SendPlainText
        SendHashed
    End Enum

    Public Class UsernameToken
        Friend ReadOnly Username As String
        Friend ReadOnly Password As String
        Friend ReadOnly PasswordOption As PasswordOption

        Public Sub New(username As String, password As String, passwordOption As PasswordOption)
            Me.Username = username
            Me.Password = password
            Me.PasswordOption = passwordOption
        End Sub
    End Class
End Namespace

Namespace Addressing
    Public Class AddressingHeaders
        Public Property Destination As EndpointReference
        Public Property ReplyTo As ReplyTo
    End Class

    Public Class EndpointReference
        Friend ReadOnly Address As Uri
        Friend ReadOnly Via As Uri

        Public Sub New(address As Uri, via As Uri)
            Me.Address = address
            Me.Via = via
        End Sub
    End Class

    Public Class ReplyTo
        Friend ReadOnly Address As Uri

        Public Sub New(address As Uri)
            Me.Address = address
        End Sub
    End Class
End Namespace
