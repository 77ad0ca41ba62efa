Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace Global.WIC.LocalCache.DataSyncServices

    ''' <summary>
    ''' The proxy of the data synchronisation service that ServiceInstance hands out; its address
    ''' is set there from the configured services base.
    ''' </summary>
    <System.Web.Services.WebServiceBindingAttribute(Name:="DataSyncServicesSoap", [Namespace]:="http://tempuri.org/Wic.Services/DataSyncServices")>  _
    Partial Public Class DataSyncServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        Public Sub New()
            MyBase.New
            Me.Url = "http://localhost/Wic.Services/DataSyncServices.asmx"
        End Sub

    End Class
End Namespace
