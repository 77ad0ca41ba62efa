Imports System.Web.Services
Imports System.Xml.Serialization

Imports Wic.Common
Imports Wic.Common.AppStateManager
Imports Ralrivel.DataSynchronizationMIMETO.DataSynchronizationMIMETOService
Imports Wic.LocalCache.LocalCacheService
Imports Wic.Vendor

Namespace VendorServices

    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    End Class

End Namespace
