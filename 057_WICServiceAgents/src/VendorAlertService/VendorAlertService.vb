' Declares the handler types for completion events of asynchronous calls to the vendor alert
' service, one delegate per operation, each taking the raising object and the arguments for that
' call. Three of the delegates take plain AsyncCompletedEventArgs, so their handlers learn only
' whether the call failed or was cancelled, never a returned value. The rest take a per-operation
' args type.
Namespace VendorAlertService

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub AddAlertCompletedEventHandler(ByVal sender As Object, ByVal e As AddAlertCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub EditAlertCompletedEventHandler(ByVal sender As Object, ByVal e As Global.System.ComponentModel.AsyncCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub GetAlertDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetAlertDataCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub GetAlertTypeDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetAlertTypeDataCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub GetOverdueAlertDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetOverdueAlertDataCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub GetVendorDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorDataCompletedEventArgs)

    ''' <summary>
    ''' Handlers for this delegate and the two other AsyncCompletedEventArgs delegates here should
    ''' check e.Error first, since the event is raised on failure as well as on success.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub RefreshCorporateAlertsCompletedEventHandler(ByVal sender As Object, ByVal e As Global.System.ComponentModel.AsyncCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")> _
    Public Delegate Sub RemoveAlertCompletedEventHandler(ByVal sender As Object, ByVal e As Global.System.ComponentModel.AsyncCompletedEventArgs)

End Namespace
