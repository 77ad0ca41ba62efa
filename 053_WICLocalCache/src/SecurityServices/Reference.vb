' Wraps the operations of the security web service behind one proxy object, so each operation can
' be called like an ordinary method. Every call packs its arguments into an Object array in
' parameter order, passes the array to the base class under the operation's name, and reads
' element 0 of the returned array as the result. The ...Async path caches one completion delegate
' per operation in a field, and that delegate raises the matching ...Completed event. The event
' carries the results, the error, the cancel flag and the caller's userState. The constructor, the
' shadowed Url and UseDefaultCredentials properties and IsLocalFileSystemWebService share one
' flag, which decides whether a change of endpoint may switch off Windows credentials.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SecurityServices
    
    ''' <summary>
    ''' SOAP client for the security web service. Every operation is offered four ways: a blocking
    ''' call, a Begin/End pair, an ...Async method that reports through an event, and a private
    ''' completion handler. The binding name and namespace in these attributes must match the
    ''' service description. If they do not, the service does not recognise the requests.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="SecurityServicesSoap", [Namespace]:="http://tempuri.org/Wic.Services/SecurityServices")>  _
    Public Class SecurityServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One completion callback per operation. Each is Nothing until the first ...Async call for
        ''' that operation creates it, and is then reused for every later call on this instance.
        ''' </summary>
        Private GetUserOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached delegate for DaysUntilUserMustChangePasswordAsync. It is assigned on the first
        ''' such call and points at OnDaysUntilUserMustChangePasswordOperationCompleted.
        ''' </summary>
        Private DaysUntilUserMustChangePasswordOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Both IsExternalSystemAvailableAsync overloads end up using this one delegate, because
        ''' the parameterless overload forwards to the one that takes userState.
        ''' </summary>
        Private IsExternalSystemAvailableOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsNewDatabaseUpdateRequiredOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ExecuteDatabaseUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDatabaseVersionDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRolePermissionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSecuritySettingsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveSecuritySettingOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Belongs to the plural GetLocations operation. GetLocation has its own field further
        ''' down.
        ''' </summary>
        Private GetLocationsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPasswordDictionaryWordsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUserPasswordHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRolesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves SaveUserAsync. Like every field in this group, it holds only the completion
        ''' target and none of the call's arguments.
        ''' </summary>
        Private SaveUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAgencyClinicsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSystemRolesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUserProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStaffingAssignmentsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves SaveUserPasswordAsync, whose completion carries an untyped Object result instead
        ''' of a String.
        ''' </summary>
        Private SaveUserPasswordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveUserProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRoleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveRoleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteRoleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRoleProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAccessLevelsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFeaturesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUserProfilesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves GetUsersWithPermissionAsync. Its three Integer arguments travel in the request
        ''' array, not here.
        ''' </summary>
        Private GetUsersWithPermissionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteUserProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAccessLogItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PurgeAccessLogOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllRemoteMachinesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveRemoteMachineOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteRemoteMachineOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves IsMachineOfflineCapableAsync, which is the one operation whose argument is an
        ''' array.
        ''' </summary>
        Private IsMachineOfflineCapableOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveSystemAccessLogOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SaveSystemAccessLog and LogSystemEntry send the same kind of argument but keep separate
        ''' fields, because their handlers raise different events.
        ''' </summary>
        Private LogSystemEntryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LogSystemExitOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Distinct from GetLocationsOperationCompleted. Mixing the two up would raise the plural
        ''' operation's event for a GetLocation call.
        ''' </summary>
        Private GetLocationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCheckedOutLaptopsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCommRequestsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Last of the per-operation callback fields. A new operation needs a field of its own,
        ''' because each handler raises a different event.
        ''' </summary>
        Private SaveCommRequestOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while the credentials in use are the ones the constructor enabled for a local
        ''' endpoint. Any assignment through the public UseDefaultCredentials property sets it True
        ''' for the rest of this instance's life, even an assignment of False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets the default endpoint, which is localhost with no port written, so port 80. Because
        ''' 80 is below 1024, IsLocalFileSystemWebService returns False, the Else branch runs and
        ''' the flag becomes True. For that default, this constructor never switches on default
        ''' credentials. Only a localhost endpoint on port 1024 or above makes the proxy send the
        ''' current user's Windows credentials automatically. In that case the flag is left False so
        ''' a later move to a remote URL can switch them off again.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs before any line below, so the base class's own defaults
            ' are in place when the shadowed Url setter first reads MyBase.Url.
            MyBase.New
            ' This assignment goes through the shadowed Url setter below. That setter reads the
            ' previous base URL before storing this one, and nothing has been stored yet, so it
            ' changes no credentials here.
            Me.Url = "http://localhost/Wic.Services/SecurityServices.asmx"
            ' The test reads the address back through the shadowed getter, so it sees the value
            ' just stored. A malformed constant would make IsLocalFileSystemWebService throw
            ' UriFormatException, and construction itself would fail.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowed UseDefaultCredentials setter, which
                ' sets the explicit flag to True as a side effect.
                Me.UseDefaultCredentials = true
                ' Must come after the line above. The setter has just set the flag True, and only
                ' resetting it here lets a later move to a remote URL switch the credentials off
                ' again.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Any other starting endpoint is treated as if the caller had chosen the
                ' credential setting on purpose. Later Url changes then never touch
                ' UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows Url so that moving off a local development endpoint undoes the default
        ''' credentials the constructor turned on. Because this shadows rather than overrides, code
        ''' that holds the object as SoapHttpClientProtocol or WebClientProtocol sets the base Url
        ''' directly and skips this logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Returns the base value directly. A URL stored through a base-class reference
                ' skips the setter below, but this getter still reports it.
                Return MyBase.Url
            End Get
            Set
                ' The old address is read from MyBase before the new one is stored. Trace: the
                ' proxy was set up on localhost port 8080 with the flag still False, and the new
                ' value is a remote host on port 80. The three tests give True, True and True, so
                ' credentials go off. A move to localhost port 9000 instead fails the third test
                ' and changes nothing. If value is malformed, the call on it throws before the
                ' store, so the old URL stays in place.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Written to MyBase rather than Me so the explicit flag stays False. Nothing
                    ' in this setter ever turns credentials back on, so moving back to a local URL
                    ' later does not restore them.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the comparison above, which needed the previous address. If
                ' the two steps were swapped, both tests would look at the new URL.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed so that every assignment, even of the current value, marks the setting as
        ''' chosen on purpose and stops the Url setter from clearing it. The same caveat applies as
        ''' for Url: assigning through a base-class reference skips this.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reports the base value, which the Url setter may have cleared without touching
                ' the explicit flag.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The value is stored before the flag is set, so every assignment changes the
                ' credential setting and the flag together.
                MyBase.UseDefaultCredentials = value
                ' Setting the flag unconditionally means an assignment of False also counts as
                ' explicit. A later Url change then leaves False in place instead of treating it
                ' as unset.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each event is raised from its On...OperationCompleted method, and only when at least one
        ''' handler is attached. The event args carry the results array, any Error, the Cancelled
        ''' flag and the caller's userState. InvokeAsync captures the synchronization context of the
        ''' thread that started the call. A call started on a Windows Forms UI thread therefore
        ''' delivers this event on that UI thread.
        ''' </summary>
        Public Event GetUserCompleted As GetUserCompletedEventHandler
        
        ''' <summary>
        ''' In its args, element 0 of the results array is a boxed Integer.
        ''' </summary>
        Public Event DaysUntilUserMustChangePasswordCompleted As DaysUntilUserMustChangePasswordCompletedEventHandler
        
        ''' <summary>
        ''' Here element 0 of the results array is a boxed Boolean, as it also is for
        ''' IsNewDatabaseUpdateRequiredCompleted and ExecuteDatabaseUpdateCompleted.
        ''' </summary>
        Public Event IsExternalSystemAvailableCompleted As IsExternalSystemAvailableCompletedEventHandler
        
        Public Event IsNewDatabaseUpdateRequiredCompleted As IsNewDatabaseUpdateRequiredCompletedEventHandler
        
        Public Event ExecuteDatabaseUpdateCompleted As ExecuteDatabaseUpdateCompletedEventHandler
        
        Public Event GetDatabaseVersionDataSetCompleted As GetDatabaseVersionDataSetCompletedEventHandler
        
        Public Event GetRolePermissionsCompleted As GetRolePermissionsCompletedEventHandler
        
        Public Event GetSecuritySettingsCompleted As GetSecuritySettingsCompletedEventHandler
        
        Public Event SaveSecuritySettingCompleted As SaveSecuritySettingCompletedEventHandler
        
        Public Event GetLocationsCompleted As GetLocationsCompletedEventHandler
        
        Public Event GetPasswordDictionaryWordsCompleted As GetPasswordDictionaryWordsCompletedEventHandler
        
        Public Event GetUserPasswordHistoryCompleted As GetUserPasswordHistoryCompletedEventHandler
        
        Public Event GetRolesCompleted As GetRolesCompletedEventHandler
        
        Public Event SaveUserCompleted As SaveUserCompletedEventHandler
        
        Public Event GetAgencyClinicsCompleted As GetAgencyClinicsCompletedEventHandler
        
        Public Event GetSystemRolesCompleted As GetSystemRolesCompletedEventHandler
        
        Public Event GetUserProfileCompleted As GetUserProfileCompletedEventHandler
        
        Public Event GetStaffingAssignmentsCompleted As GetStaffingAssignmentsCompletedEventHandler
        
        ''' <summary>
        ''' These args hold a result whose run-time type is whatever the response produced, just as
        ''' for the blocking SaveUserPassword.
        ''' </summary>
        Public Event SaveUserPasswordCompleted As SaveUserPasswordCompletedEventHandler
        
        Public Event SaveUserProfileCompleted As SaveUserProfileCompletedEventHandler
        
        Public Event GetRoleCompleted As GetRoleCompletedEventHandler
        
        Public Event SaveRoleCompleted As SaveRoleCompletedEventHandler
        
        Public Event DeleteRoleCompleted As DeleteRoleCompletedEventHandler
        
        Public Event GetRoleProfileCompleted As GetRoleProfileCompletedEventHandler
        
        Public Event GetAccessLevelsCompleted As GetAccessLevelsCompletedEventHandler
        
        Public Event GetFeaturesCompleted As GetFeaturesCompletedEventHandler
        
        Public Event GetUserProfilesCompleted As GetUserProfilesCompletedEventHandler
        
        Public Event GetUsersWithPermissionCompleted As GetUsersWithPermissionCompletedEventHandler
        
        Public Event DeleteUserProfileCompleted As DeleteUserProfileCompletedEventHandler
        
        Public Event GetAccessLogItemsCompleted As GetAccessLogItemsCompletedEventHandler
        
        Public Event PurgeAccessLogCompleted As PurgeAccessLogCompletedEventHandler
        
        Public Event GetAllRemoteMachinesCompleted As GetAllRemoteMachinesCompletedEventHandler
        
        Public Event SaveRemoteMachineCompleted As SaveRemoteMachineCompletedEventHandler
        
        Public Event DeleteRemoteMachineCompleted As DeleteRemoteMachineCompletedEventHandler
        
        ''' <summary>
        ''' Reports a String result for a request that carried a String array.
        ''' </summary>
        Public Event IsMachineOfflineCapableCompleted As IsMachineOfflineCapableCompletedEventHandler
        
        Public Event SaveSystemAccessLogCompleted As SaveSystemAccessLogCompletedEventHandler
        
        Public Event LogSystemEntryCompleted As LogSystemEntryCompletedEventHandler
        
        Public Event LogSystemExitCompleted As LogSystemExitCompletedEventHandler
        
        Public Event GetLocationCompleted As GetLocationCompletedEventHandler
        
        Public Event GetCheckedOutLaptopsCompleted As GetCheckedOutLaptopsCompletedEventHandler
        
        Public Event GetCommRequestsCompleted As GetCommRequestsCompletedEventHandler
        
        Public Event SaveCommRequestCompleted As SaveCommRequestCompletedEventHandler
        
        ''' <summary>
        ''' GetUser sends userName and returns the service's text result. The SOAP action, request
        ''' namespace and response namespace must match the service exactly. The string "GetUser"
        ''' passed to Invoke must stay equal to this method's name, because the base class finds
        ''' this method's SOAP settings by that name. Renaming one without the other fails at run
        ''' time. The parameter name userName is also the XML element name in the request, so
        ''' renaming it changes what the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/GetUser", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUser(ByVal userName As String) As <System.Xml.Serialization.XmlElementAttribute("GetUserResult")> String
            ' Invoke blocks the calling thread until the response arrives or Timeout expires. A
            ' SOAP fault comes back as SoapException and a transport failure as WebException.
            ' Element 0 of results holds the wrapped GetUserResult value.
            Dim results() As Object = Me.Invoke("GetUser", New Object() {userName})
            ' CType to String passes Nothing through, so a missing or nil result reaches the
            ' caller as Nothing instead of throwing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the call without blocking. Each Begin call must be matched by EndGetUser with the
        ''' same IAsyncResult to get the value or the failure. The callback runs on a worker thread,
        ''' not the UI thread.
        ''' </summary>
        Public Function BeginGetUser(ByVal userName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke needs the same operation name as Invoke to find the SOAP settings.
            ' asyncState comes back as the AsyncState of the returned IAsyncResult. If callback is
            ' Nothing, the caller learns of completion only by calling EndGetUser, which then
            ' waits.
            Return Me.BeginInvoke("GetUser", New Object() {userName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke reads the response with the operation recorded when the Begin call started, so
        ''' the IAsyncResult must come from BeginGetUser on this proxy. The String cast below is the
        ''' only check on what comes back.
        ''' </summary>
        Public Function EndGetUser(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request is still running and rethrows any error that the
            ' request produced.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke on the previous line has already rethrown any failure, so reaching this
            ' line means a response was read.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so this call cannot later be singled out through
        ''' CancelAsync.
        ''' </summary>
        Public Overloads Sub GetUserAsync(ByVal userName As String)
            ' All the asynchronous work lives in the two-argument overload, so the delegate
            ' caching happens in exactly one place.
            Me.GetUserAsync(userName, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back unchanged in the completion args and is the key CancelAsync uses to
        ''' find this call.
        ''' </summary>
        Public Overloads Sub GetUserAsync(ByVal userName As String, ByVal userState As Object)
            ' The callback is created once and cached in the field. This avoids a new delegate on
            ' every call and ties completion to this instance's handler method.
            If (Me.GetUserOperationCompleted Is Nothing) Then
                ' AddressOf Me binds the delegate to this instance, so a completion raises this
                ' proxy's own GetUserCompleted and not another proxy's.
                Me.GetUserOperationCompleted = AddressOf Me.OnGetUserOperationCompleted
            End If
            ' Returns at once. The result arrives only through GetUserCompleted, so starting the
            ' call with no handler attached discards the result and any error.
            Me.InvokeAsync("GetUser", New Object() {userName}, Me.GetUserOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' SendOrPostCallback passes a single Object, so the base class's InvokeCompletedEventArgs
        ''' arrives typed as Object and is cast back below.
        ''' </summary>
        Private Sub OnGetUserOperationCompleted(ByVal arg As Object)
            ' GetUserCompletedEvent is the hidden field Visual Basic creates for the
            ' GetUserCompleted event. When it is Nothing no args are built and the outcome,
            ' including any error, is dropped.
            If (Not (Me.GetUserCompletedEvent) Is Nothing) Then
                ' The cast cannot fail, because this method is only ever passed to InvokeAsync as
                ' its completion callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole results array is passed on, not just element 0. After a successful
                ' call, the GetUser string sits at index 0.
                RaiseEvent GetUserCompleted(Me, New GetUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action is split across two lines and joined with an empty string; the value
        ''' sent is the single joined text. The parameter name passworddays stays in lower case
        ''' because it becomes the XML element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/DaysUntilUserMustChangePassword"& _ 
            "", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DaysUntilUserMustChangePassword(ByVal userName As String, ByVal passworddays As Integer) As <System.Xml.Serialization.XmlElementAttribute("DaysUntilUserMustChangePasswordResult")> Integer
            ' Both arguments go in declaration order. With wrapped parameters the values are
            ' matched to this method's parameters by position, so reordering the array sends each
            ' value under the wrong element.
            Dim results() As Object = Me.Invoke("DaysUntilUserMustChangePassword", New Object() {userName, passworddays})
            ' The result is an Integer. The conversion only unboxes the value the serializer
            ' produced.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' passworddays is an Integer and is boxed into the array, so it is always sent. A caller
        ''' who passes 0 sends 0 rather than leaving the element out.
        ''' </summary>
        Public Function BeginDaysUntilUserMustChangePassword(ByVal userName As String, ByVal passworddays As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same name and argument order as the blocking call. A difference here would send the
            ' values under the wrong elements on the asynchronous path only.
            Return Me.BeginInvoke("DaysUntilUserMustChangePassword", New Object() {userName, passworddays}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the Integer from a call started by BeginDaysUntilUserMustChangePassword, and
        ''' waits first if that call has not finished.
        ''' </summary>
        Public Function EndDaysUntilUserMustChangePassword(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' If results(0) were Nothing, CType would give 0 rather than throw, so a missing value
            ' and a real 0 look alike to the caller.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub DaysUntilUserMustChangePasswordAsync(ByVal userName As String, ByVal passworddays As Integer)
            ' Forwarding Nothing means the completion args later carry Nothing as UserState, so
            ' handlers cannot tell this call from another call started the same way.
            Me.DaysUntilUserMustChangePasswordAsync(userName, passworddays, Nothing)
        End Sub
        
        ''' <summary>
        ''' The base class keys pending calls by userState, so it rejects an object that another
        ''' still-pending ...Async call on this proxy is already using.
        ''' </summary>
        Public Overloads Sub DaysUntilUserMustChangePasswordAsync(ByVal userName As String, ByVal passworddays As Integer, ByVal userState As Object)
            If (Me.DaysUntilUserMustChangePasswordOperationCompleted Is Nothing) Then
                ' Created once per proxy. Later calls reuse it, so the handler below sees every
                ' completion of this operation.
                Me.DaysUntilUserMustChangePasswordOperationCompleted = AddressOf Me.OnDaysUntilUserMustChangePasswordOperationCompleted
            End If
            ' The arguments are packed in declaration order again, matching the blocking call.
            ' InvokeAsync returns before the request finishes.
            Me.InvokeAsync("DaysUntilUserMustChangePassword", New Object() {userName, passworddays}, Me.DaysUntilUserMustChangePasswordOperationCompleted, userState)
        End Sub
        
        Private Sub OnDaysUntilUserMustChangePasswordOperationCompleted(ByVal arg As Object)
            ' Reading the hidden event field directly means no event args are built when no
            ' handler is attached.
            If (Not (Me.DaysUntilUserMustChangePasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Element 0 of invokeArgs.Results is the boxed Integer the service sent back.
                RaiseEvent DaysUntilUserMustChangePasswordCompleted(Me, New DaysUntilUserMustChangePasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns a Boolean from the service. New Object(-1) {} is a
        ''' zero-length array, which sends an empty request body inside the wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/IsExternalSystemAvailable", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsExternalSystemAvailable() As <System.Xml.Serialization.XmlElementAttribute("IsExternalSystemAvailableResult")> Boolean
            ' No arguments go out, but results still comes back with one element, the Boolean
            ' result.
            Dim results() As Object = Me.Invoke("IsExternalSystemAvailable", New Object(-1) {})
            ' CType turns a Nothing element into False, so a missing result cannot be told apart
            ' from an explicit False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Takes only callback and asyncState, because the operation has no inputs.
        ''' </summary>
        Public Function BeginIsExternalSystemAvailable(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsExternalSystemAvailable", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndIsExternalSystemAvailable(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' A SOAP fault from the service surfaces here as SoapException, not in the Begin call,
            ' so exception handling belongs around this call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same conversion as the blocking form: Nothing would become False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub IsExternalSystemAvailableAsync()
            ' Forwards Nothing as userState to the overload that does the work.
            Me.IsExternalSystemAvailableAsync(Nothing)
        End Sub
        
        Public Overloads Sub IsExternalSystemAvailableAsync(ByVal userState As Object)
            If (Me.IsExternalSystemAvailableOperationCompleted Is Nothing) Then
                ' Cached so that each later call passes the same delegate instead of creating a
                ' new one.
                Me.IsExternalSystemAvailableOperationCompleted = AddressOf Me.OnIsExternalSystemAvailableOperationCompleted
            End If
            ' A fresh empty array is built for each call, so overlapping requests share nothing
            ' through it.
            Me.InvokeAsync("IsExternalSystemAvailable", New Object(-1) {}, Me.IsExternalSystemAvailableOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsExternalSystemAvailableOperationCompleted(ByVal arg As Object)
            ' If no handler is attached when the call finishes, the Boolean and any error are
            ' dropped here.
            If (Not (Me.IsExternalSystemAvailableCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args wrap the raw results array. After a successful call, the Boolean is at
                ' index 0.
                RaiseEvent IsExternalSystemAvailableCompleted(Me, New IsExternalSystemAvailableCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns a Boolean. It follows the same four-way call pattern as
        ''' GetUser.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/IsNewDatabaseUpdateRequired", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsNewDatabaseUpdateRequired() As <System.Xml.Serialization.XmlElementAttribute("IsNewDatabaseUpdateRequiredResult")> Boolean
            ' Sends an empty wrapper element. The name string must match this method's name, or
            ' the base class cannot find its SOAP settings.
            Dim results() As Object = Me.Invoke("IsNewDatabaseUpdateRequired", New Object(-1) {})
            ' A Nothing element would become False here, which is the same answer the service
            ' gives when it returns False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginIsNewDatabaseUpdateRequired(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin and End split the blocking call in two, and the calling thread is free between
            ' them.
            Return Me.BeginInvoke("IsNewDatabaseUpdateRequired", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndIsNewDatabaseUpdateRequired(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' EndInvoke waits here if the response has not arrived yet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub IsNewDatabaseUpdateRequiredAsync()
            Me.IsNewDatabaseUpdateRequiredAsync(Nothing)
        End Sub
        
        Public Overloads Sub IsNewDatabaseUpdateRequiredAsync(ByVal userState As Object)
            If (Me.IsNewDatabaseUpdateRequiredOperationCompleted Is Nothing) Then
                ' Assigned only while the field is Nothing, so the first call pays for the
                ' delegate and later calls reuse it.
                Me.IsNewDatabaseUpdateRequiredOperationCompleted = AddressOf Me.OnIsNewDatabaseUpdateRequiredOperationCompleted
            End If
            ' Returns at once. The Boolean arrives later through
            ' IsNewDatabaseUpdateRequiredCompleted.
            Me.InvokeAsync("IsNewDatabaseUpdateRequired", New Object(-1) {}, Me.IsNewDatabaseUpdateRequiredOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsNewDatabaseUpdateRequiredOperationCompleted(ByVal arg As Object)
            ' A handler attached after the call started but before it finished still receives the
            ' event, because the field is read only at completion.
            If (Not (Me.IsNewDatabaseUpdateRequiredCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' New typed args are created for each completion, so a handler can keep them
                ' without a later call overwriting them.
                RaiseEvent IsNewDatabaseUpdateRequiredCompleted(Me, New IsNewDatabaseUpdateRequiredCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns a Boolean. The synchronous form blocks for as long as the
        ''' service takes to answer, up to Timeout, so on a UI thread the Begin or Async forms keep
        ''' the window responsive.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/ExecuteDatabaseUpdate", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteDatabaseUpdate() As <System.Xml.Serialization.XmlElementAttribute("ExecuteDatabaseUpdateResult")> Boolean
            ' Blocks until the service answers. A timeout or connection failure surfaces as
            ' WebException, and then this client has no result to report.
            Dim results() As Object = Me.Invoke("ExecuteDatabaseUpdate", New Object(-1) {})
            ' A False here can come from the service or from a missing element, because CType
            ' turns Nothing into False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginExecuteDatabaseUpdate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' asyncState travels with the IAsyncResult and is never sent to the service.
            Return Me.BeginInvoke("ExecuteDatabaseUpdate", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndExecuteDatabaseUpdate(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke on the line above has already rethrown any failure of the asynchronous
            ' request, before this conversion runs.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub ExecuteDatabaseUpdateAsync()
            Me.ExecuteDatabaseUpdateAsync(Nothing)
        End Sub
        
        Public Overloads Sub ExecuteDatabaseUpdateAsync(ByVal userState As Object)
            If (Me.ExecuteDatabaseUpdateOperationCompleted Is Nothing) Then
                ' The delegate points at the private handler below, the only place that raises
                ' ExecuteDatabaseUpdateCompleted.
                Me.ExecuteDatabaseUpdateOperationCompleted = AddressOf Me.OnExecuteDatabaseUpdateOperationCompleted
            End If
            ' CancelAsync with the same userState aborts the client's request, but it cannot undo
            ' work the service may already have begun.
            Me.InvokeAsync("ExecuteDatabaseUpdate", New Object(-1) {}, Me.ExecuteDatabaseUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteDatabaseUpdateOperationCompleted(ByVal arg As Object)
            ' Without a handler, the error of a failed update is lost here, because nothing else
            ' reads invokeArgs.Error.
            If (Not (Me.ExecuteDatabaseUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded exactly as the base class reported them.
                RaiseEvent ExecuteDatabaseUpdateCompleted(Me, New ExecuteDatabaseUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns the service's text result. A missing result comes back as
        ''' Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/GetDatabaseVersionDataSet", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDatabaseVersionDataSet() As <System.Xml.Serialization.XmlElementAttribute("GetDatabaseVersionDataSetResult")> String
            ' The result element is declared as String, so any structured content arrives as one
            ' text value for the caller to parse.
            Dim results() As Object = Me.Invoke("GetDatabaseVersionDataSet", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends the same empty argument array as the blocking call.
        ''' </summary>
        Public Function BeginGetDatabaseVersionDataSet(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDatabaseVersionDataSet", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetDatabaseVersionDataSet(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Uses the same String cast as the blocking call, so both paths return the same value
            ' for the same response.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetDatabaseVersionDataSetAsync()
            Me.GetDatabaseVersionDataSetAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetDatabaseVersionDataSetAsync(ByVal userState As Object)
            If (Me.GetDatabaseVersionDataSetOperationCompleted Is Nothing) Then
                ' Bound to this instance's OnGetDatabaseVersionDataSetOperationCompleted, which
                ' raises GetDatabaseVersionDataSetCompleted.
                Me.GetDatabaseVersionDataSetOperationCompleted = AddressOf Me.OnGetDatabaseVersionDataSetOperationCompleted
            End If
            ' The call starts and returns at once. The text result reaches only handlers of
            ' GetDatabaseVersionDataSetCompleted.
            Me.InvokeAsync("GetDatabaseVersionDataSet", New Object(-1) {}, Me.GetDatabaseVersionDataSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDatabaseVersionDataSetOperationCompleted(ByVal arg As Object)
            ' Checked when the call completes, not when it starts.
            If (Not (Me.GetDatabaseVersionDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Element 0 of the forwarded results is the String, or Nothing when the response
                ' held no value.
                RaiseEvent GetDatabaseVersionDataSetCompleted(Me, New GetDatabaseVersionDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' roleID is an Integer here, with a capital D. GetRole takes roleId as a String and
        ''' GetRoleProfile takes roleId as an Integer. XML element names are case-sensitive, so each
        ''' spelling must stay as the service expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/GetRolePermissions", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRolePermissions(ByVal roleID As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetRolePermissionsResult")> String
            ' roleID goes out as an Integer element. Nothing here checks its range, so 0 or a
            ' negative value is sent as given.
            Dim results() As Object = Me.Invoke("GetRolePermissions", New Object() {roleID})
            ' The permissions come back as one String value, or Nothing if the element is absent.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' roleID is boxed into a new array when the call starts, so changing the caller's variable
        ''' afterwards does not change what is sent.
        ''' </summary>
        Public Function BeginGetRolePermissions(ByVal roleID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetRolePermissions", New Object() {roleID}, callback, asyncState)
        End Function
        
        Public Function EndGetRolePermissions(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String cast as the blocking GetRolePermissions.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetRolePermissionsAsync(ByVal roleID As Integer)
            ' Passes roleID on unchanged, with Nothing as userState.
            Me.GetRolePermissionsAsync(roleID, Nothing)
        End Sub
        
        Public Overloads Sub GetRolePermissionsAsync(ByVal roleID As Integer, ByVal userState As Object)
            If (Me.GetRolePermissionsOperationCompleted Is Nothing) Then
                Me.GetRolePermissionsOperationCompleted = AddressOf Me.OnGetRolePermissionsOperationCompleted
            End If
            ' The Integer is boxed here just as in the blocking call, and InvokeAsync serializes
            ' it under the element name roleID.
            Me.InvokeAsync("GetRolePermissions", New Object() {roleID}, Me.GetRolePermissionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRolePermissionsOperationCompleted(ByVal arg As Object)
            ' Skips building args when no one listens.
            If (Not (Me.GetRolePermissionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args receive the full results array. The permissions text is at index 0
                ' after a successful call.
                RaiseEvent GetRolePermissionsCompleted(Me, New GetRolePermissionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns the settings as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/GetSecuritySettings", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSecuritySettings() As <System.Xml.Serialization.XmlElementAttribute("GetSecuritySettingsResult")> String
            ' Sends nothing but the operation name. The settings come back as one String.
            Dim results() As Object = Me.Invoke("GetSecuritySettings", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The empty argument array matches the blocking call, so the request body is the same on
        ''' both paths.
        ''' </summary>
        Public Function BeginGetSecuritySettings(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSecuritySettings", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetSecuritySettings(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke has already rethrown any fault, so this cast sees only a completed
            ' response.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetSecuritySettingsAsync()
            Me.GetSecuritySettingsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetSecuritySettingsAsync(ByVal userState As Object)
            If (Me.GetSecuritySettingsOperationCompleted Is Nothing) Then
                ' Created on the first GetSecuritySettingsAsync call and kept for every later one.
                Me.GetSecuritySettingsOperationCompleted = AddressOf Me.OnGetSecuritySettingsOperationCompleted
            End If
            ' Returns immediately. GetSecuritySettingsCompleted delivers the text or the error
            ' later.
            Me.InvokeAsync("GetSecuritySettings", New Object(-1) {}, Me.GetSecuritySettingsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSecuritySettingsOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the completed call leaves no trace.
            If (Not (Me.GetSecuritySettingsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is passed through so a handler can match this completion to the call
                ' that started it.
                RaiseEvent GetSecuritySettingsCompleted(Me, New GetSecuritySettingsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter name SecuritySetting, capital S included, is the element name on the wire.
        ''' A String holding markup is sent as escaped text, not as child elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/SaveSecuritySetting", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveSecuritySetting(ByVal SecuritySetting As String) As <System.Xml.Serialization.XmlElementAttribute("SaveSecuritySettingResult")> String
            ' SecuritySetting is serialized as a string element. Markup inside it is escaped, so
            ' the service receives the characters, not nested elements.
            Dim results() As Object = Me.Invoke("SaveSecuritySetting", New Object() {SecuritySetting})
            ' Whatever text the service returns is passed back unchanged.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Begin form sends the same single-element array as the blocking call.
        ''' </summary>
        Public Function BeginSaveSecuritySetting(ByVal SecuritySetting As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveSecuritySetting", New Object() {SecuritySetting}, callback, asyncState)
        End Function
        
        Public Function EndSaveSecuritySetting(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the result exactly as the blocking form does.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveSecuritySettingAsync(ByVal SecuritySetting As String)
            Me.SaveSecuritySettingAsync(SecuritySetting, Nothing)
        End Sub
        
        Public Overloads Sub SaveSecuritySettingAsync(ByVal SecuritySetting As String, ByVal userState As Object)
            If (Me.SaveSecuritySettingOperationCompleted Is Nothing) Then
                ' The delegate is cached on the first call. Later SaveSecuritySettingAsync calls
                ' reuse it.
                Me.SaveSecuritySettingOperationCompleted = AddressOf Me.OnSaveSecuritySettingOperationCompleted
            End If
            ' The save request is on its way when this returns, so a caller that needs the outcome
            ' must handle SaveSecuritySettingCompleted.
            Me.InvokeAsync("SaveSecuritySetting", New Object() {SecuritySetting}, Me.SaveSecuritySettingOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveSecuritySettingOperationCompleted(ByVal arg As Object)
            ' An error from the save reaches the caller only through this event, so no handler
            ' means no notice of failure.
            If (Not (Me.SaveSecuritySettingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveSecuritySettingCompleted(Me, New SaveSecuritySettingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends userId as text and returns text. A Nothing userId is sent as a missing element
        ''' rather than an empty one.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/GetLocations", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLocations(ByVal userId As String) As <System.Xml.Serialization.XmlElementAttribute("GetLocationsResult")> String
            ' userId is a String even though it names an identifier, and it is sent as text.
            Dim results() As Object = Me.Invoke("GetLocations", New Object() {userId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetLocations(ByVal userId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same argument layout as the blocking call, one String in a one-element array.
            Return Me.BeginInvoke("GetLocations", New Object() {userId}, callback, asyncState)
        End Function
        
        Public Function EndGetLocations(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String conversion as the blocking form.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetLocationsAsync(ByVal userId As String)
            Me.GetLocationsAsync(userId, Nothing)
        End Sub
        
        Public Overloads Sub GetLocationsAsync(ByVal userId As String, ByVal userState As Object)
            If (Me.GetLocationsOperationCompleted Is Nothing) Then
                ' Field and handler belong to the plural GetLocations. The singular GetLocation
                ' keeps its own pair.
                Me.GetLocationsOperationCompleted = AddressOf Me.OnGetLocationsOperationCompleted
            End If
            ' Starts the request and returns. Completion is reported through
            ' GetLocationsCompleted.
            Me.InvokeAsync("GetLocations", New Object() {userId}, Me.GetLocationsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLocationsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLocationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array, error, cancel flag and user state are copied into
                ' GetLocationsCompletedEventArgs in that order.
                RaiseEvent GetLocationsCompleted(Me, New GetLocationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends word and returns the service's text result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/GetPasswordDictionaryWords", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPasswordDictionaryWords(ByVal word As String) As <System.Xml.Serialization.XmlElementAttribute("GetPasswordDictionaryWordsResult")> String
            ' word is sent as a string element named word, and the result comes back as text.
            Dim results() As Object = Me.Invoke("GetPasswordDictionaryWords", New Object() {word})
            ' A Nothing element passes through this cast as Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetPasswordDictionaryWords(ByVal word As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the same request, with the same single argument.
            Return Me.BeginInvoke("GetPasswordDictionaryWords", New Object() {word}, callback, asyncState)
        End Function
        
        Public Function EndGetPasswordDictionaryWords(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Runs only after EndInvoke returned without throwing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetPasswordDictionaryWordsAsync(ByVal word As String)
            Me.GetPasswordDictionaryWordsAsync(word, Nothing)
        End Sub
        
        Public Overloads Sub GetPasswordDictionaryWordsAsync(ByVal word As String, ByVal userState As Object)
            If (Me.GetPasswordDictionaryWordsOperationCompleted Is Nothing) Then
                ' Bound once per proxy to OnGetPasswordDictionaryWordsOperationCompleted.
                Me.GetPasswordDictionaryWordsOperationCompleted = AddressOf Me.OnGetPasswordDictionaryWordsOperationCompleted
            End If
            ' Returns before the service answers. The text result comes through
            ' GetPasswordDictionaryWordsCompleted.
            Me.InvokeAsync("GetPasswordDictionaryWords", New Object() {word}, Me.GetPasswordDictionaryWordsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPasswordDictionaryWordsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPasswordDictionaryWordsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args carry the caller's userState back unchanged, along with the results and
                ' any error.
                RaiseEvent GetPasswordDictionaryWordsCompleted(Me, New GetPasswordDictionaryWordsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends userId and returns the history as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/GetUserPasswordHistory", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserPasswordHistory(ByVal userId As String) As <System.Xml.Serialization.XmlElementAttribute("GetUserPasswordHistoryResult")> String
            ' userId goes out as text. The history comes back as a single String.
            Dim results() As Object = Me.Invoke("GetUserPasswordHistory", New Object() {userId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetUserPasswordHistory(ByVal userId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' asyncState is returned on the IAsyncResult and is not part of the request.
            Return Me.BeginInvoke("GetUserPasswordHistory", New Object() {userId}, callback, asyncState)
        End Function
        
        Public Function EndGetUserPasswordHistory(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String cast as the blocking call.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetUserPasswordHistoryAsync(ByVal userId As String)
            Me.GetUserPasswordHistoryAsync(userId, Nothing)
        End Sub
        
        Public Overloads Sub GetUserPasswordHistoryAsync(ByVal userId As String, ByVal userState As Object)
            If (Me.GetUserPasswordHistoryOperationCompleted Is Nothing) Then
                ' The cached delegate is reused by every later GetUserPasswordHistoryAsync call on
                ' this proxy.
                Me.GetUserPasswordHistoryOperationCompleted = AddressOf Me.OnGetUserPasswordHistoryOperationCompleted
            End If
            ' The call runs in the background. Its outcome is reported only by
            ' GetUserPasswordHistoryCompleted.
            Me.InvokeAsync("GetUserPasswordHistory", New Object() {userId}, Me.GetUserPasswordHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUserPasswordHistoryOperationCompleted(ByVal arg As Object)
            ' Read at completion time, so attaching a handler while the call is still in flight is
            ' enough to receive its result.
            If (Not (Me.GetUserPasswordHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUserPasswordHistoryCompleted(Me, New GetUserPasswordHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends userId and then locationId, in that order. locationId is an Integer, so it is
        ''' always sent, and 0 is sent as 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/GetRoles", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRoles(ByVal userId As String, ByVal locationId As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetRolesResult")> String
            ' userId and locationId are packed in declaration order. The String comes first and
            ' the boxed Integer second.
            Dim results() As Object = Me.Invoke("GetRoles", New Object() {userId, locationId})
            ' The roles come back as one String, which is Nothing when the element is missing.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetRoles(ByVal userId As String, ByVal locationId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-element layout as the blocking call. Reordering it would send userId under
            ' locationId without any complaint from the compiler.
            Return Me.BeginInvoke("GetRoles", New Object() {userId, locationId}, callback, asyncState)
        End Function
        
        Public Function EndGetRoles(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The response is converted with the same String cast as the blocking form.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetRolesAsync(ByVal userId As String, ByVal locationId As Integer)
            ' Forwards both arguments unchanged, with Nothing as userState.
            Me.GetRolesAsync(userId, locationId, Nothing)
        End Sub
        
        Public Overloads Sub GetRolesAsync(ByVal userId As String, ByVal locationId As Integer, ByVal userState As Object)
            If (Me.GetRolesOperationCompleted Is Nothing) Then
                Me.GetRolesOperationCompleted = AddressOf Me.OnGetRolesOperationCompleted
            End If
            ' locationId is boxed here, so its value at the moment of the call is what gets sent.
            Me.InvokeAsync("GetRoles", New Object() {userId, locationId}, Me.GetRolesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRolesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRolesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded to GetRolesCompleted
                ' handlers.
                RaiseEvent GetRolesCompleted(Me, New GetRolesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends user as text and returns the service's text result. Any markup inside user is
        ''' escaped as it is serialized.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/SaveUser", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveUser(ByVal user As String) As <System.Xml.Serialization.XmlElementAttribute("SaveUserResult")> String
            ' user is serialized as a string element. Markup in it is escaped rather than sent as
            ' structure.
            Dim results() As Object = Me.Invoke("SaveUser", New Object() {user})
            ' Whatever text the service returns for the save is handed back as it came.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveUser(ByVal user As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form sends the same single String argument.
            Return Me.BeginInvoke("SaveUser", New Object() {user}, callback, asyncState)
        End Function
        
        Public Function EndSaveUser(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Runs only once EndInvoke has rethrown nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveUserAsync(ByVal user As String)
            Me.SaveUserAsync(user, Nothing)
        End Sub
        
        Public Overloads Sub SaveUserAsync(ByVal user As String, ByVal userState As Object)
            If (Me.SaveUserOperationCompleted Is Nothing) Then
                ' Created on the first SaveUserAsync call and reused afterwards.
                Me.SaveUserOperationCompleted = AddressOf Me.OnSaveUserOperationCompleted
            End If
            ' The save is under way when this returns. The outcome arrives through
            ' SaveUserCompleted.
            Me.InvokeAsync("SaveUser", New Object() {user}, Me.SaveUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args forward Error, so a handler must check it before reading a result.
                RaiseEvent SaveUserCompleted(Me, New SaveUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' agencyId is a String here, as in GetLocation. It is sent as text, not as a number.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/GetAgencyClinics", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAgencyClinics(ByVal agencyId As String) As <System.Xml.Serialization.XmlElementAttribute("GetAgencyClinicsResult")> String
            ' agencyId is sent as text, so a value such as 007 keeps its leading zeros.
            Dim results() As Object = Me.Invoke("GetAgencyClinics", New Object() {agencyId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAgencyClinics(ByVal agencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single-String layout as the blocking call.
            Return Me.BeginInvoke("GetAgencyClinics", New Object() {agencyId}, callback, asyncState)
        End Function
        
        Public Function EndGetAgencyClinics(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String conversion as the blocking call.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAgencyClinicsAsync(ByVal agencyId As String)
            Me.GetAgencyClinicsAsync(agencyId, Nothing)
        End Sub
        
        Public Overloads Sub GetAgencyClinicsAsync(ByVal agencyId As String, ByVal userState As Object)
            If (Me.GetAgencyClinicsOperationCompleted Is Nothing) Then
                Me.GetAgencyClinicsOperationCompleted = AddressOf Me.OnGetAgencyClinicsOperationCompleted
            End If
            ' Starts the request and returns at once. GetAgencyClinicsCompleted reports the
            ' outcome.
            Me.InvokeAsync("GetAgencyClinics", New Object() {agencyId}, Me.GetAgencyClinicsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAgencyClinicsOperationCompleted(ByVal arg As Object)
            ' When nobody handles GetAgencyClinicsCompleted, the result and any error are dropped
            ' here.
            If (Not (Me.GetAgencyClinicsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAgencyClinicsCompleted(Me, New GetAgencyClinicsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/GetSystemRoles", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSystemRoles() As <System.Xml.Serialization.XmlElementAttribute("GetSystemRolesResult")> String
            ' No arguments. The system roles come back as one String.
            Dim results() As Object = Me.Invoke("GetSystemRoles", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetSystemRoles(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the parameterless call. Only callback and asyncState are passed
            ' through.
            Return Me.BeginInvoke("GetSystemRoles", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetSystemRoles(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke has already waited for and checked the response before this cast.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetSystemRolesAsync()
            Me.GetSystemRolesAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetSystemRolesAsync(ByVal userState As Object)
            If (Me.GetSystemRolesOperationCompleted Is Nothing) Then
                ' The delegate is cached so that repeated GetSystemRolesAsync calls do not
                ' allocate a new one each time.
                Me.GetSystemRolesOperationCompleted = AddressOf Me.OnGetSystemRolesOperationCompleted
            End If
            ' Returns before the response arrives. The roles come through GetSystemRolesCompleted.
            Me.InvokeAsync("GetSystemRoles", New Object(-1) {}, Me.GetSystemRolesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSystemRolesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSystemRolesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args wrap the results array. The String is at index 0 after success.
                RaiseEvent GetSystemRolesCompleted(Me, New GetSystemRolesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends userId and returns text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/GetUserProfile", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserProfile(ByVal userId As String) As <System.Xml.Serialization.XmlElementAttribute("GetUserProfileResult")> String
            ' userId is sent as text. The profile comes back as one String.
            Dim results() As Object = Me.Invoke("GetUserProfile", New Object() {userId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetUserProfile(ByVal userId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same one-String array as the blocking call.
            Return Me.BeginInvoke("GetUserProfile", New Object() {userId}, callback, asyncState)
        End Function
        
        Public Function EndGetUserProfile(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as the blocking call, so Nothing stays Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetUserProfileAsync(ByVal userId As String)
            Me.GetUserProfileAsync(userId, Nothing)
        End Sub
        
        Public Overloads Sub GetUserProfileAsync(ByVal userId As String, ByVal userState As Object)
            If (Me.GetUserProfileOperationCompleted Is Nothing) Then
                ' Bound to OnGetUserProfileOperationCompleted on this instance. It is distinct
                ' from the handler for the plural GetUserProfiles.
                Me.GetUserProfileOperationCompleted = AddressOf Me.OnGetUserProfileOperationCompleted
            End If
            ' Returns at once. GetUserProfileCompleted carries the profile text or the error.
            Me.InvokeAsync("GetUserProfile", New Object() {userId}, Me.GetUserProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUserProfileOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUserProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState comes back exactly as it was passed to GetUserProfileAsync.
                RaiseEvent GetUserProfileCompleted(Me, New GetUserProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends userId and returns text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/GetStaffingAssignments", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStaffingAssignments(ByVal userId As String) As <System.Xml.Serialization.XmlElementAttribute("GetStaffingAssignmentsResult")> String
            ' userId is sent as text. The assignments come back as one String.
            Dim results() As Object = Me.Invoke("GetStaffingAssignments", New Object() {userId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetStaffingAssignments(ByVal userId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form uses the same argument layout as the blocking call.
            Return Me.BeginInvoke("GetStaffingAssignments", New Object() {userId}, callback, asyncState)
        End Function
        
        Public Function EndGetStaffingAssignments(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String cast as the blocking form.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetStaffingAssignmentsAsync(ByVal userId As String)
            Me.GetStaffingAssignmentsAsync(userId, Nothing)
        End Sub
        
        Public Overloads Sub GetStaffingAssignmentsAsync(ByVal userId As String, ByVal userState As Object)
            If (Me.GetStaffingAssignmentsOperationCompleted Is Nothing) Then
                Me.GetStaffingAssignmentsOperationCompleted = AddressOf Me.OnGetStaffingAssignmentsOperationCompleted
            End If
            ' The request is asynchronous, and GetStaffingAssignmentsCompleted is its only channel
            ' for the result.
            Me.InvokeAsync("GetStaffingAssignments", New Object() {userId}, Me.GetStaffingAssignmentsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStaffingAssignmentsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStaffingAssignmentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the results array, error, cancel flag and user state unchanged.
                RaiseEvent GetStaffingAssignmentsCompleted(Me, New GetStaffingAssignmentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SaveUserPassword sends its text under the element name userProfile and returns the
        ''' result as Object with no cast. SaveUserProfile uses the same parameter name, so the two
        ''' requests differ only in operation name and SOAP action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/SaveUserPassword", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveUserPassword(ByVal userProfile As String) As <System.Xml.Serialization.XmlElementAttribute("SaveUserPasswordResult")> Object
            ' The operation name here decides which SOAP action is sent. The request body has the
            ' same shape as SaveUserProfile's.
            Dim results() As Object = Me.Invoke("SaveUserPassword", New Object() {userProfile})
            ' No conversion is applied, so a missing result is Nothing and any other value keeps
            ' its run-time type.
            Return results(0)
        End Function
        
        ''' <summary>
        ''' The Begin form passes the same single argument.
        ''' </summary>
        Public Function BeginSaveUserPassword(ByVal userProfile As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveUserPassword", New Object() {userProfile}, callback, asyncState)
        End Function
        
        Public Function EndSaveUserPassword(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returned without conversion, as in the blocking form, so the caller must check the
            ' run-time type.
            Return results(0)
        End Function
        
        Public Overloads Sub SaveUserPasswordAsync(ByVal userProfile As String)
            Me.SaveUserPasswordAsync(userProfile, Nothing)
        End Sub
        
        Public Overloads Sub SaveUserPasswordAsync(ByVal userProfile As String, ByVal userState As Object)
            If (Me.SaveUserPasswordOperationCompleted Is Nothing) Then
                ' Cached once for SaveUserPasswordAsync and reused by every later call.
                Me.SaveUserPasswordOperationCompleted = AddressOf Me.OnSaveUserPasswordOperationCompleted
            End If
            ' The password save runs in the background, and SaveUserPasswordCompleted is where the
            ' caller learns whether it succeeded.
            Me.InvokeAsync("SaveUserPassword", New Object() {userProfile}, Me.SaveUserPasswordOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveUserPasswordOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveUserPasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The untyped result stays at index 0 of the forwarded results array.
                RaiseEvent SaveUserPasswordCompleted(Me, New SaveUserPasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns Object without a cast, as SaveUserPassword does. The caller must check the
        ''' run-time type of the result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/SaveUserProfile", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveUserProfile(ByVal userProfile As String) As <System.Xml.Serialization.XmlElementAttribute("SaveUserProfileResult")> Object
            ' Sends userProfile under the same element name that SaveUserPassword uses, with this
            ' operation's own SOAP action.
            Dim results() As Object = Me.Invoke("SaveUserProfile", New Object() {userProfile})
            ' No cast is applied, so a missing element yields Nothing and any other value keeps
            ' its run-time type.
            Return results(0)
        End Function
        
        Public Function BeginSaveUserProfile(ByVal userProfile As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same one-element argument array.
            Return Me.BeginInvoke("SaveUserProfile", New Object() {userProfile}, callback, asyncState)
        End Function
        
        Public Function EndSaveUserProfile(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Like the blocking call, this hands back the raw Object.
            Return results(0)
        End Function
        
        Public Overloads Sub SaveUserProfileAsync(ByVal userProfile As String)
            Me.SaveUserProfileAsync(userProfile, Nothing)
        End Sub
        
        Public Overloads Sub SaveUserProfileAsync(ByVal userProfile As String, ByVal userState As Object)
            If (Me.SaveUserProfileOperationCompleted Is Nothing) Then
                Me.SaveUserProfileOperationCompleted = AddressOf Me.OnSaveUserProfileOperationCompleted
            End If
            ' Returns at once. SaveUserProfileCompleted reports the Object result or the error.
            Me.InvokeAsync("SaveUserProfile", New Object() {userProfile}, Me.SaveUserProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveUserProfileOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveUserProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args carry the untyped result inside the results array.
                RaiseEvent SaveUserProfileCompleted(Me, New SaveUserProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' roleId is a String here, unlike GetRoleProfile and GetRolePermissions, which take
        ''' Integers.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/GetRole", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRole(ByVal roleId As String) As <System.Xml.Serialization.XmlElementAttribute("GetRoleResult")> String
            ' roleId travels as text here, so the element carries the string exactly as given,
            ' with no number formatting applied.
            Dim results() As Object = Me.Invoke("GetRole", New Object() {roleId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetRole(ByVal roleId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single-String layout as the blocking GetRole.
            Return Me.BeginInvoke("GetRole", New Object() {roleId}, callback, asyncState)
        End Function
        
        Public Function EndGetRole(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String cast as the blocking form.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetRoleAsync(ByVal roleId As String)
            Me.GetRoleAsync(roleId, Nothing)
        End Sub
        
        Public Overloads Sub GetRoleAsync(ByVal roleId As String, ByVal userState As Object)
            If (Me.GetRoleOperationCompleted Is Nothing) Then
                Me.GetRoleOperationCompleted = AddressOf Me.OnGetRoleOperationCompleted
            End If
            ' Starts the request. The text result arrives through GetRoleCompleted.
            Me.InvokeAsync("GetRole", New Object() {roleId}, Me.GetRoleOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRoleOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRoleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is forwarded so overlapping GetRoleAsync calls can be told apart by
                ' their handlers.
                RaiseEvent GetRoleCompleted(Me, New GetRoleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends roleXml and then pModifyUserId, and the order in the array must follow the
        ''' declaration. The text in roleXml is escaped as it is serialized.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/SaveRole", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveRole(ByVal roleXml As String, ByVal pModifyUserId As String) As <System.Xml.Serialization.XmlElementAttribute("SaveRoleResult")> String
            ' roleXml goes first and pModifyUserId second. Both are Strings, so swapping them
            ' would compile and send each under the other's name.
            Dim results() As Object = Me.Invoke("SaveRole", New Object() {roleXml, pModifyUserId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveRole(ByVal roleXml As String, ByVal pModifyUserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-element order as the blocking call.
            Return Me.BeginInvoke("SaveRole", New Object() {roleXml, pModifyUserId}, callback, asyncState)
        End Function
        
        Public Function EndSaveRole(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converted with the same String cast as the blocking form.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveRoleAsync(ByVal roleXml As String, ByVal pModifyUserId As String)
            ' Forwards both Strings unchanged, with Nothing as userState.
            Me.SaveRoleAsync(roleXml, pModifyUserId, Nothing)
        End Sub
        
        Public Overloads Sub SaveRoleAsync(ByVal roleXml As String, ByVal pModifyUserId As String, ByVal userState As Object)
            If (Me.SaveRoleOperationCompleted Is Nothing) Then
                Me.SaveRoleOperationCompleted = AddressOf Me.OnSaveRoleOperationCompleted
            End If
            ' The save starts and this returns. SaveRoleCompleted carries the outcome.
            Me.InvokeAsync("SaveRole", New Object() {roleXml, pModifyUserId}, Me.SaveRoleOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveRoleOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveRoleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is forwarded, so a failed save is visible only to handlers that check it.
                RaiseEvent SaveRoleCompleted(Me, New SaveRoleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns Object without a cast, so the caller must inspect the result's type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/DeleteRole", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteRole(ByVal roleXml As String) As <System.Xml.Serialization.XmlElementAttribute("DeleteRoleResult")> Object
            ' Sends roleXml under the same element name SaveRole uses, with this operation's own
            ' SOAP action.
            Dim results() As Object = Me.Invoke("DeleteRole", New Object() {roleXml})
            ' The raw element is returned, so it is Nothing when absent and otherwise has whatever
            ' type the response produced.
            Return results(0)
        End Function
        
        Public Function BeginDeleteRole(ByVal roleXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form sends the same one-String array.
            Return Me.BeginInvoke("DeleteRole", New Object() {roleXml}, callback, asyncState)
        End Function
        
        Public Function EndDeleteRole(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' As in the blocking form, this returns Object without conversion.
            Return results(0)
        End Function
        
        Public Overloads Sub DeleteRoleAsync(ByVal roleXml As String)
            Me.DeleteRoleAsync(roleXml, Nothing)
        End Sub
        
        Public Overloads Sub DeleteRoleAsync(ByVal roleXml As String, ByVal userState As Object)
            If (Me.DeleteRoleOperationCompleted Is Nothing) Then
                Me.DeleteRoleOperationCompleted = AddressOf Me.OnDeleteRoleOperationCompleted
            End If
            ' The delete runs in the background. Its result arrives only through
            ' DeleteRoleCompleted.
            Me.InvokeAsync("DeleteRole", New Object() {roleXml}, Me.DeleteRoleOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteRoleOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteRoleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The untyped result sits at index 0 of the forwarded results.
                RaiseEvent DeleteRoleCompleted(Me, New DeleteRoleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' roleId is an Integer here. It has the same element name as GetRole's String parameter
        ''' but a different XML type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/GetRoleProfile", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRoleProfile(ByVal roleId As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetRoleProfileResult")> String
            ' roleId is boxed as an Integer, so it goes out as a number and 0 is sent as 0.
            Dim results() As Object = Me.Invoke("GetRoleProfile", New Object() {roleId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetRoleProfile(ByVal roleId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Boxed at the moment of the call, like the blocking form.
            Return Me.BeginInvoke("GetRoleProfile", New Object() {roleId}, callback, asyncState)
        End Function
        
        Public Function EndGetRoleProfile(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String conversion as the blocking call.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetRoleProfileAsync(ByVal roleId As Integer)
            Me.GetRoleProfileAsync(roleId, Nothing)
        End Sub
        
        Public Overloads Sub GetRoleProfileAsync(ByVal roleId As Integer, ByVal userState As Object)
            If (Me.GetRoleProfileOperationCompleted Is Nothing) Then
                Me.GetRoleProfileOperationCompleted = AddressOf Me.OnGetRoleProfileOperationCompleted
            End If
            ' Starts the request. GetRoleProfileCompleted reports the profile text.
            Me.InvokeAsync("GetRoleProfile", New Object() {roleId}, Me.GetRoleProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRoleProfileOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRoleProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards results, error, cancel flag and user state unchanged.
                RaiseEvent GetRoleProfileCompleted(Me, New GetRoleProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/GetAccessLevels", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAccessLevels() As <System.Xml.Serialization.XmlElementAttribute("GetAccessLevelsResult")> String
            ' No arguments. The access levels come back as one String.
            Dim results() As Object = Me.Invoke("GetAccessLevels", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAccessLevels(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the parameterless call.
            Return Me.BeginInvoke("GetAccessLevels", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetAccessLevels(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Runs after EndInvoke has waited for the response and rethrown any failure.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAccessLevelsAsync()
            Me.GetAccessLevelsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAccessLevelsAsync(ByVal userState As Object)
            If (Me.GetAccessLevelsOperationCompleted Is Nothing) Then
                Me.GetAccessLevelsOperationCompleted = AddressOf Me.OnGetAccessLevelsOperationCompleted
            End If
            ' Returns at once. The text arrives through GetAccessLevelsCompleted.
            Me.InvokeAsync("GetAccessLevels", New Object(-1) {}, Me.GetAccessLevelsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAccessLevelsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAccessLevelsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String is at index 0 of the forwarded results after success.
                RaiseEvent GetAccessLevelsCompleted(Me, New GetAccessLevelsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/GetFeatures", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFeatures() As <System.Xml.Serialization.XmlElementAttribute("GetFeaturesResult")> String
            ' No arguments. The features list comes back as one String.
            Dim results() As Object = Me.Invoke("GetFeatures", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetFeatures(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Only callback and asyncState are needed, since nothing is sent.
            Return Me.BeginInvoke("GetFeatures", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetFeatures(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as the blocking form.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFeaturesAsync()
            Me.GetFeaturesAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetFeaturesAsync(ByVal userState As Object)
            If (Me.GetFeaturesOperationCompleted Is Nothing) Then
                Me.GetFeaturesOperationCompleted = AddressOf Me.OnGetFeaturesOperationCompleted
            End If
            ' Starts the call. GetFeaturesCompleted delivers the text or the error.
            Me.InvokeAsync("GetFeatures", New Object(-1) {}, Me.GetFeaturesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFeaturesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFeaturesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is passed back so a handler can match the completion to its call.
                RaiseEvent GetFeaturesCompleted(Me, New GetFeaturesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/GetUserProfiles", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserProfiles() As <System.Xml.Serialization.XmlElementAttribute("GetUserProfilesResult")> String
            ' Parameterless, unlike the singular GetUserProfile, which takes a userId.
            Dim results() As Object = Me.Invoke("GetUserProfiles", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetUserProfiles(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with an empty argument array.
            Return Me.BeginInvoke("GetUserProfiles", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetUserProfiles(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String cast as the blocking call.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetUserProfilesAsync()
            Me.GetUserProfilesAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetUserProfilesAsync(ByVal userState As Object)
            If (Me.GetUserProfilesOperationCompleted Is Nothing) Then
                Me.GetUserProfilesOperationCompleted = AddressOf Me.OnGetUserProfilesOperationCompleted
            End If
            ' Returns at once. GetUserProfilesCompleted reports the outcome.
            Me.InvokeAsync("GetUserProfiles", New Object(-1) {}, Me.GetUserProfilesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUserProfilesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUserProfilesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args are created per completion and forwarded to every attached handler.
                RaiseEvent GetUserProfilesCompleted(Me, New GetUserProfilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three Integers sent as FeatureID, AccessLevelID and LocationID, in that order. The array
        ''' must keep that order, because values are matched to parameters by position and swapping
        ''' two Integers would not cause any type error.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/GetUsersWithPermission", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUsersWithPermission(ByVal FeatureID As Integer, ByVal AccessLevelID As Integer, ByVal LocationID As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetUsersWithPermissionResult")> String
            ' Trace: FeatureID 5, AccessLevelID 2 and LocationID 9 become the array {5, 2, 9}, and
            ' each value goes out under its own element name. Swapping the first two would ask
            ' about feature 2 at access level 5.
            Dim results() As Object = Me.Invoke("GetUsersWithPermission", New Object() {FeatureID, AccessLevelID, LocationID})
            ' The users come back as one String, which is Nothing if the element is missing.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetUsersWithPermission(ByVal FeatureID As Integer, ByVal AccessLevelID As Integer, ByVal LocationID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The three Integers are boxed at the moment of the call, so later changes to the
            ' caller's variables do not affect the request.
            Return Me.BeginInvoke("GetUsersWithPermission", New Object() {FeatureID, AccessLevelID, LocationID}, callback, asyncState)
        End Function
        
        Public Function EndGetUsersWithPermission(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String conversion as the blocking form.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetUsersWithPermissionAsync(ByVal FeatureID As Integer, ByVal AccessLevelID As Integer, ByVal LocationID As Integer)
            ' Forwards all three Integers in the same order, with Nothing as userState.
            Me.GetUsersWithPermissionAsync(FeatureID, AccessLevelID, LocationID, Nothing)
        End Sub
        
        Public Overloads Sub GetUsersWithPermissionAsync(ByVal FeatureID As Integer, ByVal AccessLevelID As Integer, ByVal LocationID As Integer, ByVal userState As Object)
            If (Me.GetUsersWithPermissionOperationCompleted Is Nothing) Then
                Me.GetUsersWithPermissionOperationCompleted = AddressOf Me.OnGetUsersWithPermissionOperationCompleted
            End If
            ' Packs the three values in the same order as the blocking call, then returns
            ' immediately.
            Me.InvokeAsync("GetUsersWithPermission", New Object() {FeatureID, AccessLevelID, LocationID}, Me.GetUsersWithPermissionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUsersWithPermissionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUsersWithPermissionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetUsersWithPermissionCompleted receives the results array, with the String at
                ' index 0 after success.
                RaiseEvent GetUsersWithPermissionCompleted(Me, New GetUsersWithPermissionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns Object without a cast, so the caller must inspect the result's type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/DeleteUserProfile", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteUserProfile(ByVal userId As String) As <System.Xml.Serialization.XmlElementAttribute("DeleteUserProfileResult")> Object
            ' userId is sent as text. The result comes back untyped.
            Dim results() As Object = Me.Invoke("DeleteUserProfile", New Object() {userId})
            ' No cast, so the caller receives Nothing or the value with its run-time type.
            Return results(0)
        End Function
        
        Public Function BeginDeleteUserProfile(ByVal userId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form uses the same single-String array.
            Return Me.BeginInvoke("DeleteUserProfile", New Object() {userId}, callback, asyncState)
        End Function
        
        Public Function EndDeleteUserProfile(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the raw Object, as the blocking form does.
            Return results(0)
        End Function
        
        Public Overloads Sub DeleteUserProfileAsync(ByVal userId As String)
            Me.DeleteUserProfileAsync(userId, Nothing)
        End Sub
        
        Public Overloads Sub DeleteUserProfileAsync(ByVal userId As String, ByVal userState As Object)
            If (Me.DeleteUserProfileOperationCompleted Is Nothing) Then
                Me.DeleteUserProfileOperationCompleted = AddressOf Me.OnDeleteUserProfileOperationCompleted
            End If
            ' The delete starts in the background. DeleteUserProfileCompleted is the only place
            ' its outcome appears.
            Me.InvokeAsync("DeleteUserProfile", New Object() {userId}, Me.DeleteUserProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteUserProfileOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteUserProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded alongside the untyped result.
                RaiseEvent DeleteUserProfileCompleted(Me, New DeleteUserProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fromDate and todate are sent as xs:dateTime. Each value's Kind decides whether an offset
        ''' is written: Local adds the machine's offset, Utc adds Z, and Unspecified adds none. The
        ''' parameter todate keeps its lower-case d on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/GetAccessLogItems", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAccessLogItems(ByVal userId As String, ByVal fromDate As Date, ByVal todate As Date) As <System.Xml.Serialization.XmlElementAttribute("GetAccessLogItemsResult")> String
            ' Date is a value type, so both dates are always sent. A caller who leaves one unset
            ' sends Date.MinValue rather than omitting it.
            Dim results() As Object = Me.Invoke("GetAccessLogItems", New Object() {userId, fromDate, todate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAccessLogItems(ByVal userId As String, ByVal fromDate As Date, ByVal todate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The dates are boxed when the call starts, so their Kind at that moment decides how
            ' they are written.
            Return Me.BeginInvoke("GetAccessLogItems", New Object() {userId, fromDate, todate}, callback, asyncState)
        End Function
        
        Public Function EndGetAccessLogItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String cast as the blocking form.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAccessLogItemsAsync(ByVal userId As String, ByVal fromDate As Date, ByVal todate As Date)
            ' Forwards userId and both dates unchanged, with Nothing as userState.
            Me.GetAccessLogItemsAsync(userId, fromDate, todate, Nothing)
        End Sub
        
        Public Overloads Sub GetAccessLogItemsAsync(ByVal userId As String, ByVal fromDate As Date, ByVal todate As Date, ByVal userState As Object)
            If (Me.GetAccessLogItemsOperationCompleted Is Nothing) Then
                Me.GetAccessLogItemsOperationCompleted = AddressOf Me.OnGetAccessLogItemsOperationCompleted
            End If
            ' Same three-element order as the blocking call: userId, fromDate, then todate.
            Me.InvokeAsync("GetAccessLogItems", New Object() {userId, fromDate, todate}, Me.GetAccessLogItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAccessLogItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAccessLogItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The log items arrive as text at index 0 of the forwarded results.
                RaiseEvent GetAccessLogItemsCompleted(Me, New GetAccessLogItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' purgeDate is sent as xs:dateTime, with the same Kind rules as the dates in
        ''' GetAccessLogItems.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/PurgeAccessLog", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PurgeAccessLog(ByVal purgeDate As Date) As <System.Xml.Serialization.XmlElementAttribute("PurgeAccessLogResult")> String
            ' purgeDate is a value type and is always sent. An unset value goes out as
            ' Date.MinValue.
            Dim results() As Object = Me.Invoke("PurgeAccessLog", New Object() {purgeDate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginPurgeAccessLog(ByVal purgeDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Boxed when the call starts, together with its Kind.
            Return Me.BeginInvoke("PurgeAccessLog", New Object() {purgeDate}, callback, asyncState)
        End Function
        
        Public Function EndPurgeAccessLog(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String conversion as the blocking call.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub PurgeAccessLogAsync(ByVal purgeDate As Date)
            Me.PurgeAccessLogAsync(purgeDate, Nothing)
        End Sub
        
        Public Overloads Sub PurgeAccessLogAsync(ByVal purgeDate As Date, ByVal userState As Object)
            If (Me.PurgeAccessLogOperationCompleted Is Nothing) Then
                Me.PurgeAccessLogOperationCompleted = AddressOf Me.OnPurgeAccessLogOperationCompleted
            End If
            ' The purge request starts and this returns. The outcome arrives through
            ' PurgeAccessLogCompleted.
            Me.InvokeAsync("PurgeAccessLog", New Object() {purgeDate}, Me.PurgeAccessLogOperationCompleted, userState)
        End Sub
        
        Private Sub OnPurgeAccessLogOperationCompleted(ByVal arg As Object)
            If (Not (Me.PurgeAccessLogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' If no handler is attached, a failed purge goes unreported on this path.
                RaiseEvent PurgeAccessLogCompleted(Me, New PurgeAccessLogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/GetAllRemoteMachines", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllRemoteMachines() As <System.Xml.Serialization.XmlElementAttribute("GetAllRemoteMachinesResult")> String
            ' No arguments. The machine list comes back as one String.
            Dim results() As Object = Me.Invoke("GetAllRemoteMachines", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAllRemoteMachines(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the parameterless call.
            Return Me.BeginInvoke("GetAllRemoteMachines", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetAllRemoteMachines(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as the blocking form.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAllRemoteMachinesAsync()
            Me.GetAllRemoteMachinesAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAllRemoteMachinesAsync(ByVal userState As Object)
            If (Me.GetAllRemoteMachinesOperationCompleted Is Nothing) Then
                Me.GetAllRemoteMachinesOperationCompleted = AddressOf Me.OnGetAllRemoteMachinesOperationCompleted
            End If
            ' Returns at once. GetAllRemoteMachinesCompleted carries the result.
            Me.InvokeAsync("GetAllRemoteMachines", New Object(-1) {}, Me.GetAllRemoteMachinesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllRemoteMachinesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllRemoteMachinesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the four completion values unchanged.
                RaiseEvent GetAllRemoteMachinesCompleted(Me, New GetAllRemoteMachinesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends remoteMachine as escaped text and returns text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/SaveRemoteMachine", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveRemoteMachine(ByVal remoteMachine As String) As <System.Xml.Serialization.XmlElementAttribute("SaveRemoteMachineResult")> String
            ' remoteMachine is one String, and markup in it is escaped in the request.
            Dim results() As Object = Me.Invoke("SaveRemoteMachine", New Object() {remoteMachine})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveRemoteMachine(ByVal remoteMachine As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form sends the same single argument.
            Return Me.BeginInvoke("SaveRemoteMachine", New Object() {remoteMachine}, callback, asyncState)
        End Function
        
        Public Function EndSaveRemoteMachine(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String conversion as the blocking form.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveRemoteMachineAsync(ByVal remoteMachine As String)
            Me.SaveRemoteMachineAsync(remoteMachine, Nothing)
        End Sub
        
        Public Overloads Sub SaveRemoteMachineAsync(ByVal remoteMachine As String, ByVal userState As Object)
            If (Me.SaveRemoteMachineOperationCompleted Is Nothing) Then
                Me.SaveRemoteMachineOperationCompleted = AddressOf Me.OnSaveRemoteMachineOperationCompleted
            End If
            ' The save starts in the background. SaveRemoteMachineCompleted reports it.
            Me.InvokeAsync("SaveRemoteMachine", New Object() {remoteMachine}, Me.SaveRemoteMachineOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveRemoteMachineOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveRemoteMachineCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is handed back to match the completion with its call.
                RaiseEvent SaveRemoteMachineCompleted(Me, New SaveRemoteMachineCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends remoteMachine and returns text. Unlike the other Delete... methods, this result is
        ''' cast to String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/DeleteRemoteMachine", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteRemoteMachine(ByVal remoteMachine As String) As <System.Xml.Serialization.XmlElementAttribute("DeleteRemoteMachineResult")> String
            ' Sends remoteMachine under the same element name as SaveRemoteMachine, with this
            ' operation's own SOAP action.
            Dim results() As Object = Me.Invoke("DeleteRemoteMachine", New Object() {remoteMachine})
            ' The String cast means a missing element gives Nothing, not an untyped Object.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDeleteRemoteMachine(ByVal remoteMachine As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form uses the same one-String array.
            Return Me.BeginInvoke("DeleteRemoteMachine", New Object() {remoteMachine}, callback, asyncState)
        End Function
        
        Public Function EndDeleteRemoteMachine(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String cast as the blocking call.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteRemoteMachineAsync(ByVal remoteMachine As String)
            Me.DeleteRemoteMachineAsync(remoteMachine, Nothing)
        End Sub
        
        Public Overloads Sub DeleteRemoteMachineAsync(ByVal remoteMachine As String, ByVal userState As Object)
            If (Me.DeleteRemoteMachineOperationCompleted Is Nothing) Then
                Me.DeleteRemoteMachineOperationCompleted = AddressOf Me.OnDeleteRemoteMachineOperationCompleted
            End If
            ' The delete runs asynchronously. DeleteRemoteMachineCompleted is its only report.
            Me.InvokeAsync("DeleteRemoteMachine", New Object() {remoteMachine}, Me.DeleteRemoteMachineOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteRemoteMachineOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteRemoteMachineCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array holds the String at index 0 after success.
                RaiseEvent DeleteRemoteMachineCompleted(Me, New DeleteRemoteMachineCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' macAddress is a String array that is sent as one parameter holding repeated items. An
        ''' empty array sends the element with no items inside.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/IsMachineOfflineCapable", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsMachineOfflineCapable(ByVal macAddress() As String) As <System.Xml.Serialization.XmlElementAttribute("IsMachineOfflineCapableResult")> String
            ' The array is wrapped in a new Object array as its single element. A String array
            ' converts to Object() on its own, so passing macAddress directly would be read as one
            ' parameter per address.
            Dim results() As Object = Me.Invoke("IsMachineOfflineCapable", New Object() {macAddress})
            ' The single String result is Nothing when the element is absent.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginIsMachineOfflineCapable(ByVal macAddress() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Wrapped in a new Object array here too, so the array stays one parameter and is not
            ' spread into one parameter per address.
            Return Me.BeginInvoke("IsMachineOfflineCapable", New Object() {macAddress}, callback, asyncState)
        End Function
        
        Public Function EndIsMachineOfflineCapable(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String cast as the blocking call.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub IsMachineOfflineCapableAsync(ByVal macAddress() As String)
            ' Passes the same array reference on, with Nothing as userState.
            Me.IsMachineOfflineCapableAsync(macAddress, Nothing)
        End Sub
        
        Public Overloads Sub IsMachineOfflineCapableAsync(ByVal macAddress() As String, ByVal userState As Object)
            If (Me.IsMachineOfflineCapableOperationCompleted Is Nothing) Then
                Me.IsMachineOfflineCapableOperationCompleted = AddressOf Me.OnIsMachineOfflineCapableOperationCompleted
            End If
            ' The array is wrapped in a new Object array for the same reason as in the synchronous
            ' call.
            Me.InvokeAsync("IsMachineOfflineCapable", New Object() {macAddress}, Me.IsMachineOfflineCapableOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsMachineOfflineCapableOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsMachineOfflineCapableCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the results array, where index 0 holds the String answer.
                RaiseEvent IsMachineOfflineCapableCompleted(Me, New IsMachineOfflineCapableCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends serializedAccessLogItem as escaped text and returns text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/SaveSystemAccessLog", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveSystemAccessLog(ByVal serializedAccessLogItem As String) As <System.Xml.Serialization.XmlElementAttribute("SaveSystemAccessLogResult")> String
            ' serializedAccessLogItem is sent as escaped text. The service's text reply comes back
            ' as one String.
            Dim results() As Object = Me.Invoke("SaveSystemAccessLog", New Object() {serializedAccessLogItem})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveSystemAccessLog(ByVal serializedAccessLogItem As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same single argument.
            Return Me.BeginInvoke("SaveSystemAccessLog", New Object() {serializedAccessLogItem}, callback, asyncState)
        End Function
        
        Public Function EndSaveSystemAccessLog(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String conversion as the blocking form.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveSystemAccessLogAsync(ByVal serializedAccessLogItem As String)
            Me.SaveSystemAccessLogAsync(serializedAccessLogItem, Nothing)
        End Sub
        
        Public Overloads Sub SaveSystemAccessLogAsync(ByVal serializedAccessLogItem As String, ByVal userState As Object)
            If (Me.SaveSystemAccessLogOperationCompleted Is Nothing) Then
                Me.SaveSystemAccessLogOperationCompleted = AddressOf Me.OnSaveSystemAccessLogOperationCompleted
            End If
            ' Starts the request and returns. SaveSystemAccessLogCompleted reports the outcome.
            Me.InvokeAsync("SaveSystemAccessLog", New Object() {serializedAccessLogItem}, Me.SaveSystemAccessLogOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveSystemAccessLogOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveSystemAccessLogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is forwarded, so a failed log write is seen only by handlers that check
                ' it.
                RaiseEvent SaveSystemAccessLogCompleted(Me, New SaveSystemAccessLogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same serializedAccessLogItem text as SaveSystemAccessLog, under the same
        ''' element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/LogSystemEntry", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LogSystemEntry(ByVal serializedAccessLogItem As String) As <System.Xml.Serialization.XmlElementAttribute("LogSystemEntryResult")> String
            ' Differs from SaveSystemAccessLog only in operation name and SOAP action, which
            ' select a different service method for the same text.
            Dim results() As Object = Me.Invoke("LogSystemEntry", New Object() {serializedAccessLogItem})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginLogSystemEntry(ByVal serializedAccessLogItem As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form sends the same single String.
            Return Me.BeginInvoke("LogSystemEntry", New Object() {serializedAccessLogItem}, callback, asyncState)
        End Function
        
        Public Function EndLogSystemEntry(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as the blocking form.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub LogSystemEntryAsync(ByVal serializedAccessLogItem As String)
            Me.LogSystemEntryAsync(serializedAccessLogItem, Nothing)
        End Sub
        
        Public Overloads Sub LogSystemEntryAsync(ByVal serializedAccessLogItem As String, ByVal userState As Object)
            If (Me.LogSystemEntryOperationCompleted Is Nothing) Then
                Me.LogSystemEntryOperationCompleted = AddressOf Me.OnLogSystemEntryOperationCompleted
            End If
            ' Returns at once. LogSystemEntryCompleted carries the text result.
            Me.InvokeAsync("LogSystemEntry", New Object() {serializedAccessLogItem}, Me.LogSystemEntryOperationCompleted, userState)
        End Sub
        
        Private Sub OnLogSystemEntryOperationCompleted(ByVal arg As Object)
            If (Not (Me.LogSystemEntryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState comes back unchanged in the args.
                RaiseEvent LogSystemEntryCompleted(Me, New LogSystemEntryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' logEntryId is an Integer, so 0 is sent as a real value, not as a missing one.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/LogSystemExit", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LogSystemExit(ByVal logEntryId As Integer) As <System.Xml.Serialization.XmlElementAttribute("LogSystemExitResult")> String
            ' logEntryId is boxed and sent as an Integer element.
            Dim results() As Object = Me.Invoke("LogSystemExit", New Object() {logEntryId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginLogSystemExit(ByVal logEntryId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Boxed at call time, so the caller's later changes to its variable have no effect on
            ' this request.
            Return Me.BeginInvoke("LogSystemExit", New Object() {logEntryId}, callback, asyncState)
        End Function
        
        Public Function EndLogSystemExit(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String conversion as the blocking call.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub LogSystemExitAsync(ByVal logEntryId As Integer)
            Me.LogSystemExitAsync(logEntryId, Nothing)
        End Sub
        
        Public Overloads Sub LogSystemExitAsync(ByVal logEntryId As Integer, ByVal userState As Object)
            If (Me.LogSystemExitOperationCompleted Is Nothing) Then
                Me.LogSystemExitOperationCompleted = AddressOf Me.OnLogSystemExitOperationCompleted
            End If
            ' Starts the request. LogSystemExitCompleted reports the outcome.
            Me.InvokeAsync("LogSystemExit", New Object() {logEntryId}, Me.LogSystemExitOperationCompleted, userState)
        End Sub
        
        Private Sub OnLogSystemExitOperationCompleted(ByVal arg As Object)
            If (Not (Me.LogSystemExitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, error, cancel flag and user state are forwarded unchanged.
                RaiseEvent LogSystemExitCompleted(Me, New LogSystemExitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends agencyId and then serviceSiteId, both as text. Swapping them in the array would
        ''' send each value under the other's name without any error.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/GetLocation", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLocation(ByVal agencyId As String, ByVal serviceSiteId As String) As <System.Xml.Serialization.XmlElementAttribute("GetLocationResult")> String
            ' Two Strings in declaration order, agencyId first and serviceSiteId second.
            Dim results() As Object = Me.Invoke("GetLocation", New Object() {agencyId, serviceSiteId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetLocation(ByVal agencyId As String, ByVal serviceSiteId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-element order as the blocking call.
            Return Me.BeginInvoke("GetLocation", New Object() {agencyId, serviceSiteId}, callback, asyncState)
        End Function
        
        Public Function EndGetLocation(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String cast as the blocking form.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetLocationAsync(ByVal agencyId As String, ByVal serviceSiteId As String)
            ' Forwards both Strings in order, with Nothing as userState.
            Me.GetLocationAsync(agencyId, serviceSiteId, Nothing)
        End Sub
        
        Public Overloads Sub GetLocationAsync(ByVal agencyId As String, ByVal serviceSiteId As String, ByVal userState As Object)
            If (Me.GetLocationOperationCompleted Is Nothing) Then
                Me.GetLocationOperationCompleted = AddressOf Me.OnGetLocationOperationCompleted
            End If
            ' Bound through the singular GetLocation field, so completion raises
            ' GetLocationCompleted and not GetLocationsCompleted.
            Me.InvokeAsync("GetLocation", New Object() {agencyId, serviceSiteId}, Me.GetLocationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLocationOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLocationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The location text is at index 0 of the forwarded results after success.
                RaiseEvent GetLocationCompleted(Me, New GetLocationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/GetCheckedOutLaptops", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCheckedOutLaptops() As <System.Xml.Serialization.XmlElementAttribute("GetCheckedOutLaptopsResult")> String
            ' No arguments. The result comes back as one String.
            Dim results() As Object = Me.Invoke("GetCheckedOutLaptops", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetCheckedOutLaptops(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the parameterless call.
            Return Me.BeginInvoke("GetCheckedOutLaptops", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetCheckedOutLaptops(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as the blocking form.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetCheckedOutLaptopsAsync()
            Me.GetCheckedOutLaptopsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetCheckedOutLaptopsAsync(ByVal userState As Object)
            If (Me.GetCheckedOutLaptopsOperationCompleted Is Nothing) Then
                Me.GetCheckedOutLaptopsOperationCompleted = AddressOf Me.OnGetCheckedOutLaptopsOperationCompleted
            End If
            ' Returns at once. GetCheckedOutLaptopsCompleted delivers the outcome.
            Me.InvokeAsync("GetCheckedOutLaptops", New Object(-1) {}, Me.GetCheckedOutLaptopsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCheckedOutLaptopsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCheckedOutLaptopsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the four completion values to the handlers.
                RaiseEvent GetCheckedOutLaptopsCompleted(Me, New GetCheckedOutLaptopsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ProcessTypeName and SystemName are capitalised as the element names the service expects,
        ''' and they are sent in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/GetCommRequests", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCommRequests(ByVal ProcessTypeName As String, ByVal SystemName As String) As <System.Xml.Serialization.XmlElementAttribute("GetCommRequestsResult")> String
            ' Both are Strings, so swapping ProcessTypeName and SystemName in the array would
            ' compile and send each under the other's name.
            Dim results() As Object = Me.Invoke("GetCommRequests", New Object() {ProcessTypeName, SystemName})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetCommRequests(ByVal ProcessTypeName As String, ByVal SystemName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-element order as the blocking call.
            Return Me.BeginInvoke("GetCommRequests", New Object() {ProcessTypeName, SystemName}, callback, asyncState)
        End Function
        
        Public Function EndGetCommRequests(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String conversion as the blocking form.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetCommRequestsAsync(ByVal ProcessTypeName As String, ByVal SystemName As String)
            ' Forwards both arguments in order, with Nothing as userState.
            Me.GetCommRequestsAsync(ProcessTypeName, SystemName, Nothing)
        End Sub
        
        Public Overloads Sub GetCommRequestsAsync(ByVal ProcessTypeName As String, ByVal SystemName As String, ByVal userState As Object)
            If (Me.GetCommRequestsOperationCompleted Is Nothing) Then
                Me.GetCommRequestsOperationCompleted = AddressOf Me.OnGetCommRequestsOperationCompleted
            End If
            ' Starts the request with the same argument order and returns immediately.
            Me.InvokeAsync("GetCommRequests", New Object() {ProcessTypeName, SystemName}, Me.GetCommRequestsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCommRequestsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCommRequestsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The requests text is at index 0 of the forwarded results after success.
                RaiseEvent GetCommRequestsCompleted(Me, New GetCommRequestsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends CommRequest as escaped text and returns text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/SecurityServices/SaveCommRequest", RequestNamespace:="http://tempuri.org/Wic.Services/SecurityServices", ResponseNamespace:="http://tempuri.org/Wic.Services/SecurityServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveCommRequest(ByVal CommRequest As String) As <System.Xml.Serialization.XmlElementAttribute("SaveCommRequestResult")> String
            ' CommRequest is one String, and markup in it is escaped on the way out.
            Dim results() As Object = Me.Invoke("SaveCommRequest", New Object() {CommRequest})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveCommRequest(ByVal CommRequest As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same single argument.
            Return Me.BeginInvoke("SaveCommRequest", New Object() {CommRequest}, callback, asyncState)
        End Function
        
        Public Function EndSaveCommRequest(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as the blocking call.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveCommRequestAsync(ByVal CommRequest As String)
            Me.SaveCommRequestAsync(CommRequest, Nothing)
        End Sub
        
        Public Overloads Sub SaveCommRequestAsync(ByVal CommRequest As String, ByVal userState As Object)
            If (Me.SaveCommRequestOperationCompleted Is Nothing) Then
                Me.SaveCommRequestOperationCompleted = AddressOf Me.OnSaveCommRequestOperationCompleted
            End If
            ' The save runs in the background. SaveCommRequestCompleted reports it.
            Me.InvokeAsync("SaveCommRequest", New Object() {CommRequest}, Me.SaveCommRequestOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveCommRequestOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveCommRequestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is forwarded so a handler can tie this completion to its call.
                RaiseEvent SaveCommRequestCompleted(Me, New SaveCommRequestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base CancelAsync is Protected; shadowing it here as Public lets callers cancel a
        ''' pending ...Async call. The userState must be the same object that was passed to that
        ''' call. Calls started with a Begin... method or made synchronously are not registered
        ''' under a userState, so this cannot reach them.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' The base class looks up the pending call by userState and aborts it. A userState
            ' with no pending call, such as one whose call has already completed, finds nothing to
            ' abort.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats an endpoint as a local development server when its host is "localhost" in any
        ''' letter case and its port is 1024 or higher. A localhost address on port 8080 gives True.
        ''' The default localhost address with no port gives False, because its port is 80. Only the
        ''' host text is compared, so a loopback IP address never counts as local here.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or an empty string returns False before any parsing, so an unset URL never
            ' reaches the Uri constructor.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Through the Url setter, this means a move away from an unset address never
                ' clears credentials. A move from a local address to Nothing counts as leaving
                ' localhost and does clear them.
                Return false
            End If
            ' A relative or malformed URL throws UriFormatException here, and the exception
            ' reaches whoever was setting Url.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port gives the scheme's default when no port is written, so 80 for http and 443 for
            ' https, and both fail the 1024 test.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Port 1024 itself counts, so localhost on port 1024 gives True and localhost on
                ' port 1023 gives False. The host test ignores case, so LOCALHOST matches too.
                Return true
            End If
            ' Every other case ends here, including a named server on port 8080 and localhost on
            ' any port below 1024.
            Return false
        End Function
    End Class
    
End Namespace
