Option Strict Off
Option Explicit On

Namespace SecurityServices

    ''' <summary>
    ''' The client of the SecurityServices web service that ServiceInstance hands out. The proxy
    ''' itself (its web methods, Url and events) is the one generated in
    ''' WIC.LocalCache.SecurityServices; the two calls below are the ones SecurityServicesAgent
    ''' makes that it lacks.
    ''' </summary>
    <System.Web.Services.WebServiceBindingAttribute(Name:="SecurityServicesSoap", [Namespace]:="http://tempuri.org/Wic.Services/SecurityServices")>  _
    Public Class SecurityServices
        Inherits Global.WIC.LocalCache.SecurityServices.SecurityServices

        ''' <summary>
        ''' The remote machine as Translator XML, empty when there is none.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/GetRemoteMachineByID", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRemoteMachineByID(ByVal sMachineID As String) As String
            Dim results() As Object = Me.Invoke("GetRemoteMachineByID", New Object() {sMachineID})
            Return CType(results(0), String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/GetBatchInfoLocations", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBatchInfoLocations(ByVal pUserID As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetBatchInfoLocations", New Object() {pUserID})
            Return CType(results(0), System.Data.DataSet)
        End Function

    End Class

End Namespace
