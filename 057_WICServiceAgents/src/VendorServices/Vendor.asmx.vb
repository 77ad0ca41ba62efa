' Declares the handler types for completion events of asynchronous calls to the vendor service,
' one delegate per operation, each passing the raising object and that operation's own args type.
' Unlike some delegates in the alert service, none of these five uses plain
' AsyncCompletedEventArgs.
Option Strict On
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports Wic.Common.CommonDataLib

Namespace VendorServices

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub AddMissingMarValuesCompletedEventHandler(ByVal sender As Object, ByVal e As AddMissingMarValuesCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub AddVendorClaimAssociatedViolationsCompletedEventHandler(ByVal sender As Object, ByVal e As AddVendorClaimAssociatedViolationsCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub AddVendorFineAssociatedViolationsCompletedEventHandler(ByVal sender As Object, ByVal e As AddVendorFineAssociatedViolationsCompletedEventArgs)

    ''' <summary>
    ''' Under Option Strict On, a handler attached to an event of this type must take e as this args
    ''' type or a wider one. A narrower parameter fails to compile.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub CalculateEBTMARCompletedEventHandler(ByVal sender As Object, ByVal e As CalculateEBTMARCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub CheckLogoCompletedEventHandler(ByVal sender As Object, ByVal e As CheckLogoCompletedEventArgs)

End Namespace
