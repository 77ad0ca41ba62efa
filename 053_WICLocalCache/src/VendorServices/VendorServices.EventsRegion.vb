Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices

    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

#Region "Events"
#End Region

    End Class

End Namespace
