Imports System.Web.Services.Protocols

Namespace MerchandiseOrderService
    Partial Public Class MerchandiseOrderService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    End Class
End Namespace
