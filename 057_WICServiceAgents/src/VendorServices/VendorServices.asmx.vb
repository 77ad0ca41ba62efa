Imports System.Xml.Serialization
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols


Namespace VendorServices
  Partial Public Class VendorServices
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

#Region "     Events     "

#End Region

  End Class
End Namespace
