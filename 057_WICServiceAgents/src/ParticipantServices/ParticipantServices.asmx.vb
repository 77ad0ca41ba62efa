Option Strict Off

Namespace ParticipantServices
Partial Public Class ParticipantServices
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

End Class
End Namespace
