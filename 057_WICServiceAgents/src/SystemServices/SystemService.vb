Option Strict Off
Option Explicit On

Namespace SystemServices

    ''' <summary>
    ''' The client of the SystemService web service that ServiceInstance hands out. The proxy itself
    ''' (its web methods, Url and events) is the one generated in WIC.LocalCache.SystemServices; the
    ''' call below is the one the reference utilities make that it lacks.
    ''' </summary>
    <System.Web.Services.WebServiceBindingAttribute(Name:="SystemServiceSoap", [Namespace]:="http://localhost/Wic.Services/SystemService")>  _
    Public Class SystemService
        Inherits Global.WIC.LocalCache.SystemServices.SystemService

        ''' <summary>
        ''' Saves the required-field settings sent as Translator XML; the reply is the saved
        ''' collection as XML, or the error.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/SaveRequiredFields", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveRequiredFields(ByVal requiredFields As String) As String
            Dim results() As Object = Me.Invoke("SaveRequiredFields", New Object() {requiredFields})
            Return CType(results(0), String)
        End Function

    End Class

End Namespace
