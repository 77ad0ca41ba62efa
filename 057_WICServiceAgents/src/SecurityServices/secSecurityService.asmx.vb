' Declares the handler types for the completion events of asynchronous calls to the security web
' service, one delegate per operation. Each delegate fixes the signature a caller's handler must
' have: the object raising the event and an arguments object for that operation. A caller attaches
' a method of this shape to the matching completion event, starts the call, and reads the outcome
' from e when the event fires. Two kinds of argument appear: a per-operation args type, and the
' plain AsyncCompletedEventArgs, which carries only error, cancellation and user state.
Option Strict On
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports Wic.Common

Namespace SecurityServices

    ''' <summary>
    ''' The GeneratedCodeAttribute on each delegate here marks it as tool-generated, which
    ''' code-analysis tools use to skip it. When adding a delegate in the same style, keep one
    ''' attribute line directly above each declaration, joined to it by the line-continuation
    ''' underscore.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetCommRequestsCompletedEventHandler(ByVal sender As Object, ByVal e As GetCommRequestsCompletedEventArgs)

    ''' <summary>
    ''' Because these are delegates, a completion event built on one is multicast. Handlers attached
    ''' with AddHandler run in the order they were attached, and an exception thrown from one stops
    ''' the ones after it from running.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetDatabaseVersionDataSetCompletedEventHandler(ByVal sender As Object, ByVal e As GetDatabaseVersionDataSetCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetFeaturesCompletedEventHandler(ByVal sender As Object, ByVal e As GetFeaturesCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetLocationCompletedEventHandler(ByVal sender As Object, ByVal e As GetLocationCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetLocationsCompletedEventHandler(ByVal sender As Object, ByVal e As GetLocationsCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetPasswordDictionaryWordsCompletedEventHandler(ByVal sender As Object, ByVal e As GetPasswordDictionaryWordsCompletedEventArgs)

    ''' <summary>
    ''' The e parameter is typed to the exact args class of its operation, so a handler for this
    ''' delegate cannot be reused for another operation's event without a cast. With Option Strict
    ''' On, attaching a handler whose e parameter is narrower than the declared type fails to
    ''' compile.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetRemoteMachineByIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetRemoteMachineByIDCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetRoleCompletedEventHandler(ByVal sender As Object, ByVal e As GetRoleCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetRolePermissionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetRolePermissionsCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetRoleProfileCompletedEventHandler(ByVal sender As Object, ByVal e As GetRoleProfileCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetRolesCompletedEventHandler(ByVal sender As Object, ByVal e As GetRolesCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetSecuritySettingsCompletedEventHandler(ByVal sender As Object, ByVal e As GetSecuritySettingsCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetStaffingAssignmentsCompletedEventHandler(ByVal sender As Object, ByVal e As GetStaffingAssignmentsCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetSystemRolesCompletedEventHandler(ByVal sender As Object, ByVal e As GetSystemRolesCompletedEventArgs)

    ''' <summary>
    ''' A handler may declare e as Object and still attach here through relaxed delegate conversion.
    ''' Option Strict On permits this because the conversion from the declared args type is
    ''' widening, but the handler then loses direct access to the typed members.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetUserCompletedEventHandler(ByVal sender As Object, ByVal e As GetUserCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetUserPasswordHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetUserPasswordHistoryCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetUserProfileCompletedEventHandler(ByVal sender As Object, ByVal e As GetUserProfileCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetUserProfilesCompletedEventHandler(ByVal sender As Object, ByVal e As GetUserProfilesCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetUsersWithPermissionCompletedEventHandler(ByVal sender As Object, ByVal e As GetUsersWithPermissionCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub IsExternalSystemAvailableCompletedEventHandler(ByVal sender As Object, ByVal e As IsExternalSystemAvailableCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub IsMachineOfflineCapableCompletedEventHandler(ByVal sender As Object, ByVal e As IsMachineOfflineCapableCompletedEventArgs)

    ''' <summary>
    ''' Each delegate's name is the operation name plus CompletedEventHandler, and its args type is
    ''' the operation name plus CompletedEventArgs. Keeping that pairing lets callers find the
    ''' matching handler type for any operation by name.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub IsNewDatabaseUpdateRequiredCompletedEventHandler(ByVal sender As Object, ByVal e As IsNewDatabaseUpdateRequiredCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub LogSystemEntryCompletedEventHandler(ByVal sender As Object, ByVal e As LogSystemEntryCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub LogSystemExitCompletedEventHandler(ByVal sender As Object, ByVal e As LogSystemExitCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub PurgeAccessLogCompletedEventHandler(ByVal sender As Object, ByVal e As PurgeAccessLogCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveCommRequestCompletedEventHandler(ByVal sender As Object, ByVal e As SaveCommRequestCompletedEventArgs)

    ''' <summary>
    ''' Unlike its neighbours, this delegate passes a plain AsyncCompletedEventArgs, so the handler
    ''' gets no result value, only Error, Cancelled and UserState. A failed or cancelled call still
    ''' raises the event, so test e.Error and e.Cancelled before treating the operation as done.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveNewPasswordCompletedEventHandler(ByVal sender As Object, ByVal e As Global.System.ComponentModel.AsyncCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveRemoteMachineCompletedEventHandler(ByVal sender As Object, ByVal e As SaveRemoteMachineCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveRoleCompletedEventHandler(ByVal sender As Object, ByVal e As SaveRoleCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveSecuritySettingCompletedEventHandler(ByVal sender As Object, ByVal e As SaveSecuritySettingCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveSystemAccessLogCompletedEventHandler(ByVal sender As Object, ByVal e As SaveSystemAccessLogCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveUserCompletedEventHandler(ByVal sender As Object, ByVal e As SaveUserCompletedEventArgs)

    ''' <summary>
    ''' The sender parameter is declared as Object, so a handler that needs the raising instance's
    ''' members must cast it, with TryCast or CType under Option Strict On.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveUserPasswordCompletedEventHandler(ByVal sender As Object, ByVal e As SaveUserPasswordCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveUserProfileCompletedEventHandler(ByVal sender As Object, ByVal e As SaveUserProfileCompletedEventArgs)

End Namespace
