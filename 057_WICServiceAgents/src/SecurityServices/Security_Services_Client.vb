' Declares a SOAP web-service client class, SecureEnterprise, that gets its HTTP and SOAP
' transport from SoapHttpClientProtocol, along with one delegate type per remote operation for
' handling that operation's completion. The class is Partial and declares no members here, so its
' calls and events come from another part of the same class. Each delegate has the same (sender,
' e) shape but takes an event-args type named after its own operation.
Imports Wic.Security.Entities
Imports System.Web
Imports WIC.WicInterfaces.CommonInterfaces

Namespace SecurityServices


    Partial Public Class SecureEnterprise
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    End Class

    ''' <summary>
    ''' Sender is typed Object, so a handler that needs the client instance must cast it back to
    ''' SecureEnterprise.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DaysUntilUserMustChangePasswordCompletedEventHandler(ByVal sender As Object, ByVal e As DaysUntilUserMustChangePasswordCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteRemoteMachineCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteRemoteMachineCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteRoleCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteRoleCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteUserProfileCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteUserProfileCompletedEventArgs)

    ''' <summary>
    ''' Because each delegate's args parameter is a distinct operation-specific type, one handler
    ''' method cannot be attached to two operations' events unless its parameter type fits both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub ExecuteDatabaseUpdateCompletedEventHandler(ByVal sender As Object, ByVal e As ExecuteDatabaseUpdateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetAccessLevelsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAccessLevelsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetAccessLogItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAccessLogItemsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetAgencyClinicsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAgencyClinicsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetAllRemoteMachinesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllRemoteMachinesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetBatchInfoLocationsCompletedEventHandler(ByVal sender As Object, ByVal e As GetBatchInfoLocationsCompletedEventArgs)

    ''' <summary>
    ''' Every delegate here is a Sub, so results reach the handler only through its args object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetCheckedOutLaptopsCompletedEventHandler(ByVal sender As Object, ByVal e As GetCheckedOutLaptopsCompletedEventArgs)

End Namespace
