' Stand-in for System.Net.Mail.SmtpClient, compiled into StockCountSA off Windows: Mono's own client
' throws "Default credentials are not supported" when UseDefaultCredentials is set to True. This
' class keeps that setting and hands everything else on to Mono's SmtpClient; Windows default
' credentials are used only when no Credentials are given.
Imports System.Net

Namespace Global.System.Net.Mail

    Public Class SmtpClient
        Private ReadOnly mono As Object

        Public Sub New(ByVal host As String, ByVal port As Integer)
            mono = Activator.CreateInstance(GetType(MailMessage).Assembly.GetType("System.Net.Mail.SmtpClient"), host, port)
        End Sub

        Public Property DeliveryMethod As SmtpDeliveryMethod
            Get
                Return mono.DeliveryMethod
            End Get
            Set(ByVal value As SmtpDeliveryMethod)
                mono.DeliveryMethod = value
            End Set
        End Property

        Public Property UseDefaultCredentials As Boolean

        Public Property EnableSsl As Boolean
            Get
                Return mono.EnableSsl
            End Get
            Set(ByVal value As Boolean)
                mono.EnableSsl = value
            End Set
        End Property

        Public Property Credentials As ICredentialsByHost

        Public Sub Send(ByVal message As MailMessage)
            If Credentials IsNot Nothing Then
                mono.Credentials = Credentials
            ElseIf UseDefaultCredentials Then
                mono.Credentials = CredentialCache.DefaultNetworkCredentials
            End If
            mono.Send(message)
        End Sub

        Public Sub Dispose()
            mono.Dispose()
        End Sub
    End Class

End Namespace
