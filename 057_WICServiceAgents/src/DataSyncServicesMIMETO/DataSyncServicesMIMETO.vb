' Calls a SOAP web service over HTTP by deriving from SoapHttpClientProtocol and wrapping each
' remote operation in ordinary VB methods. Every wrapper packs its arguments into an Object array
' in signature order and passes that array, with the operation's name string, to the base Invoke,
' BeginInvoke or InvokeAsync; it then casts element 0 of the returned array back to the declared
' type. Asynchronous completions return through a per-operation SendOrPostCallback field, filled
' on first use, whose private handler turns the base InvokeCompletedEventArgs into a typed event.
' Url and UseDefaultCredentials are shadowed and share one private flag, so the constructor must
' assign Url before it decides on credentials, and each later Url change consults that flag.
' Option Strict Off lets implicit narrowing conversions and late binding compile anywhere in the
' file.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace DataSyncServicesMIMETO

    ''' <summary>
    ''' This proxy gives each web operation four calling forms. X is synchronous. BeginX and EndX
    ''' use the IAsyncResult pattern. XAsync completes by raising XCompleted. The binding name and
    ''' namespace must match the service description, and every SoapAction below starts with the
    ''' same namespace. DebuggerStepThrough makes the debugger step over these members rather than
    ''' into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="DataSyncServicesMIMETOSoap", [Namespace]:="http://Localhost/Wic.Services/DataSyncServicesMIMETO")>  _
    Public Class DataSyncServicesMIMETO
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Each OperationCompleted field holds the SendOrPostCallback for one operation. It is
        ''' Nothing until the first XAsync call for that operation creates it, and is then reused
        ''' for every later call.
        ''' </summary>
        Private IsConnectedOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Only the two-argument MIMETO_ClinicsGetGeneralListAsync reads or writes this field. It
        ''' fills the field on its first call and passes it to InvokeAsync on every call, so once
        ''' set the field holds a delegate to OnMIMETO_ClinicsGetGeneralListOperationCompleted on
        ''' this same instance.
        ''' </summary>
        Private MIMETO_ClinicsGetGeneralListOperationCompleted As System.Threading.SendOrPostCallback

        Private GetDBInfoOperationCompleted As System.Threading.SendOrPostCallback

        Private MIMETO_ClinicsLoadByIDOperationCompleted As System.Threading.SendOrPostCallback

        Private MIMETO_ClinicsGetAllOperationCompleted As System.Threading.SendOrPostCallback

        Private MIMETO_ClinicsGetAllByAgencyIDServiceSiteIDOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' A void operation still gets a callback field of the same type. It differs from the typed
        ''' operations only in its handler, which raises plain AsyncCompletedEventArgs rather than a
        ''' class that carries a Results array.
        ''' </summary>
        Private MIMETO_ClinicsUpdateOperationCompleted As System.Threading.SendOrPostCallback

        Private MIMETO_ClinicsUpdateSingleOperationCompleted As System.Threading.SendOrPostCallback

        Private MIMETO_ClinicsDeleteOperationCompleted As System.Threading.SendOrPostCallback

        Private MIMETO_SkeletonsForSelectedClinicGetBySelectedClinicIDOperationCompleted As System.Threading.SendOrPostCallback

        Private MIMETO_SkeletonsForSelectedClinicInsertOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' The two-argument Async method for this operation both tests this field and fills it with
        ''' AddressOf its On handler. Renaming the field, the handler or the operation therefore
        ''' means editing that one method to match.
        ''' </summary>
        Private MIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicIDOperationCompleted As System.Threading.SendOrPostCallback

        Private MIMETO_SkeletonsForSelectedClinicDeleteByClinicIDOperationCompleted As System.Threading.SendOrPostCallback

        Private MIMETO_SkeletonsForSelectedClinicDeleteByAgencyIDOperationCompleted As System.Threading.SendOrPostCallback

        Private MIMETO_DownloadSettingsGetAllOperationCompleted As System.Threading.SendOrPostCallback

        Private MIMETO_DownloadSettingsLoadByIDOperationCompleted As System.Threading.SendOrPostCallback

        Private MIMETO_DownloadSettingsSaveOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' The lazy fill in ProcessMIMETOPreloadTableDataUpdatesAsync takes no lock. If two threads
        ''' make their first call at the same moment, both may assign. Each stores a delegate to the
        ''' same method on the same instance, so either stored value completes calls the same way.
        ''' </summary>
        Private ProcessMIMETOPreloadTableDataUpdatesOperationCompleted As System.Threading.SendOrPostCallback

        Private MIMETO_DownloadSettingsCheckDescriptionAreadyInDatabaseOperationCompleted As System.Threading.SendOrPostCallback

        Private MIMETO_DownloadSettingsCheckIDCanBeDeletedOperationCompleted As System.Threading.SendOrPostCallback

        Private MIMETO_DownloadSettingsDeleteOperationCompleted As System.Threading.SendOrPostCallback

        Private MIMETO_ClinicsAndDownloadSettingsGetAllUserViewOperationCompleted As System.Threading.SendOrPostCallback

        Private MIMETO_ClinicDownloadSettingsGetAllOperationCompleted As System.Threading.SendOrPostCallback

        Private MIMETO_ClinicDownloadSettingsUpdateOperationCompleted As System.Threading.SendOrPostCallback

        Private MIMETO_ClinicDownloadSettingsDeleteByMIMETOClinicIDOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Both CheckoutGetLastByMACAddressAsync overloads reach this field through the
        ''' three-argument form, which is the only code that fills it. The two-argument form adds
        ''' nothing but a Nothing userState.
        ''' </summary>
        Private CheckoutGetLastByMACAddressOperationCompleted As System.Threading.SendOrPostCallback

        Private CheckoutGetLastByMachineNameOperationCompleted As System.Threading.SendOrPostCallback

        Private CheckoutMachineListOperationCompleted As System.Threading.SendOrPostCallback

        Private DataSyncForceCheckInOperationCompleted As System.Threading.SendOrPostCallback

        Private GetOverallMetricsOperationCompleted As System.Threading.SendOrPostCallback

        Private rptMIMETO002OperationCompleted As System.Threading.SendOrPostCallback

        Private rptMIMETO003OperationCompleted As System.Threading.SendOrPostCallback

        Private MIMETO_MachineRegistrationGetOperationCompleted As System.Threading.SendOrPostCallback

        Private MIMETO_MachineRegistrationSetApprovedOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Adding an operation needs a field like this one, plus an event, an On handler and four
        ''' calling forms. Each Async method tests and fills only the field named after its own
        ''' operation and never shares another's.
        ''' </summary>
        Private GetAllDSHistoryOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' This flag is False only while the constructor alone has turned on default credentials
        ''' for a local address. It is True once a caller sets UseDefaultCredentials, or when the
        ''' starting address was not local. The Url setter clears credentials only while it is
        ''' False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        ''' <summary>
        ''' When New returns, Url holds the default address and the credential flag records which
        ''' branch ran. To point the proxy elsewhere, assign Url afterwards through this class, so
        ''' the shadowing setter can weigh its credential rule against the constructor's choice.
        ''' </summary>
        Public Sub New()
            ' Base state such as Url, Credentials and Timeout exists only after this call. VB
            ' requires it to be the first statement, so nothing below can run before it.
            MyBase.New
            ' With this default address the implied port is 80, so IsLocalFileSystemWebService
            ' returns False. The Else branch then runs: the flag becomes True and
            ' UseDefaultCredentials keeps the base-class value. The If branch runs only when this
            ' address is a localhost address on port 1024 or above. This assignment also goes
            ' through the shadowing Url setter below, while the flag still holds its field default
            ' of False.
            Me.Url = "http://localhost/wic.services/DataSyncServicesMIMETO.asmx"
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Default credentials are those of the identity the process runs under. Here they
                ' are turned on only because the address names a local high port, not because a
                ' caller asked for them.
                Me.UseDefaultCredentials = true
                ' This line must stay after the one above. Assigning Me.UseDefaultCredentials runs
                ' the shadowing setter, which sets the flag to True. Resetting it here marks the
                ' credentials as chosen by the constructor, not the caller. If the two lines were
                ' swapped, the flag would stay True and a later move to a non-local Url would keep
                ' default credentials switched on.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A True flag here means the Url setter will never clear credentials for this
                ' instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' This member Shadows rather than Overrides the base property. Code that holds this object
        ''' typed as SoapHttpClientProtocol or WebClientProtocol calls the base Url directly and
        ''' skips the credential rule in this setter.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' This reads straight from the base property, so this getter and a base-typed
                ' reference report the same address. Only writes made through this class apply the
                ' credential rule.
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes to MyBase directly so the explicit flag stays False. Going
                    ' through Me.UseDefaultCredentials here would mark the value as chosen by the
                    ' caller and block this rule on every later Url change.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored only after the test because the test reads the old one
                ' from MyBase.Url. Storing it first would compare the new address with itself, and
                ' the rule could never fire.
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' This member also Shadows rather than Overrides. Setting it through a base-class
        ''' reference changes the credentials but leaves the explicit flag unset, so a later Url
        ''' change through this class can still clear them.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Like the Url getter, this reads the base value directly. It therefore also
                ' reports credentials set through a base-typed reference, even though those writes
                ' leave the flag unchanged.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The value is stored before the flag is set, and the flag is set whatever the
                ' value is. Writing False therefore also counts as an explicit choice: after
                ' UseDefaultCredentials = False, no later Url change alters credentials.
                MyBase.UseDefaultCredentials = value
                ' Outside the constructor, this is the only place the flag changes, and it only
                ' ever becomes True here. After any caller sets this property, a later Url change
                ' never touches the credentials again.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Each XCompleted event is raised only for calls started with the matching XAsync method.
        ''' Synchronous and Begin/End calls never raise it.
        ''' </summary>
        Public Event IsConnectedCompleted As IsConnectedCompletedEventHandler

        ''' <summary>
        ''' Each event is typed by a delegate named after its operation. The handler that raises
        ''' this one passes a MIMETO_ClinicsGetGeneralListCompletedEventArgs, so the delegate's
        ''' second parameter must accept that class.
        ''' </summary>
        Public Event MIMETO_ClinicsGetGeneralListCompleted As MIMETO_ClinicsGetGeneralListCompletedEventHandler

        Public Event GetDBInfoCompleted As GetDBInfoCompletedEventHandler

        Public Event MIMETO_ClinicsLoadByIDCompleted As MIMETO_ClinicsLoadByIDCompletedEventHandler

        Public Event MIMETO_ClinicsGetAllCompleted As MIMETO_ClinicsGetAllCompletedEventHandler

        Public Event MIMETO_ClinicsGetAllByAgencyIDServiceSiteIDCompleted As MIMETO_ClinicsGetAllByAgencyIDServiceSiteIDCompletedEventHandler

        ''' <summary>
        ''' This operation returns nothing, yet its event keeps its own delegate type.
        ''' OnMIMETO_ClinicsUpdateOperationCompleted raises it with
        ''' System.ComponentModel.AsyncCompletedEventArgs, so handlers can read only Error,
        ''' Cancelled and UserState.
        ''' </summary>
        Public Event MIMETO_ClinicsUpdateCompleted As MIMETO_ClinicsUpdateCompletedEventHandler

        Public Event MIMETO_ClinicsUpdateSingleCompleted As MIMETO_ClinicsUpdateSingleCompletedEventHandler

        Public Event MIMETO_ClinicsDeleteCompleted As MIMETO_ClinicsDeleteCompletedEventHandler

        Public Event MIMETO_SkeletonsForSelectedClinicGetBySelectedClinicIDCompleted As MIMETO_SkeletonsForSelectedClinicGetBySelectedClinicIDCompletedEventHandler

        Public Event MIMETO_SkeletonsForSelectedClinicInsertCompleted As MIMETO_SkeletonsForSelectedClinicInsertCompletedEventHandler

        Public Event MIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicIDCompleted As MIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicIDCompletedEventHandler

        Public Event MIMETO_SkeletonsForSelectedClinicDeleteByClinicIDCompleted As MIMETO_SkeletonsForSelectedClinicDeleteByClinicIDCompletedEventHandler

        Public Event MIMETO_SkeletonsForSelectedClinicDeleteByAgencyIDCompleted As MIMETO_SkeletonsForSelectedClinicDeleteByAgencyIDCompletedEventHandler

        Public Event MIMETO_DownloadSettingsGetAllCompleted As MIMETO_DownloadSettingsGetAllCompletedEventHandler

        ''' <summary>
        ''' One event serves every MIMETO_DownloadSettingsLoadByIDAsync call in flight on this
        ''' proxy. With several calls pending, a handler must compare the UserState in the args to
        ''' know which ID a completion belongs to.
        ''' </summary>
        Public Event MIMETO_DownloadSettingsLoadByIDCompleted As MIMETO_DownloadSettingsLoadByIDCompletedEventHandler

        Public Event MIMETO_DownloadSettingsSaveCompleted As MIMETO_DownloadSettingsSaveCompletedEventHandler

        Public Event ProcessMIMETOPreloadTableDataUpdatesCompleted As ProcessMIMETOPreloadTableDataUpdatesCompletedEventHandler

        Public Event MIMETO_DownloadSettingsCheckDescriptionAreadyInDatabaseCompleted As MIMETO_DownloadSettingsCheckDescriptionAreadyInDatabaseCompletedEventHandler

        Public Event MIMETO_DownloadSettingsCheckIDCanBeDeletedCompleted As MIMETO_DownloadSettingsCheckIDCanBeDeletedCompletedEventHandler

        Public Event MIMETO_DownloadSettingsDeleteCompleted As MIMETO_DownloadSettingsDeleteCompletedEventHandler

        Public Event MIMETO_ClinicsAndDownloadSettingsGetAllUserViewCompleted As MIMETO_ClinicsAndDownloadSettingsGetAllUserViewCompletedEventHandler

        Public Event MIMETO_ClinicDownloadSettingsGetAllCompleted As MIMETO_ClinicDownloadSettingsGetAllCompletedEventHandler

        Public Event MIMETO_ClinicDownloadSettingsUpdateCompleted As MIMETO_ClinicDownloadSettingsUpdateCompletedEventHandler

        Public Event MIMETO_ClinicDownloadSettingsDeleteByMIMETOClinicIDCompleted As MIMETO_ClinicDownloadSettingsDeleteByMIMETOClinicIDCompletedEventHandler

        ''' <summary>
        ''' When CheckoutGetLastByMACAddressAsync is called on a thread with no
        ''' SynchronizationContext, such as a console or service thread, handlers for this event run
        ''' on a thread-pool thread rather than on the caller's thread.
        ''' </summary>
        Public Event CheckoutGetLastByMACAddressCompleted As CheckoutGetLastByMACAddressCompletedEventHandler

        Public Event CheckoutGetLastByMachineNameCompleted As CheckoutGetLastByMachineNameCompletedEventHandler

        Public Event CheckoutMachineListCompleted As CheckoutMachineListCompletedEventHandler

        ''' <summary>
        ''' Several handlers may be attached. They run one after another in the order they were
        ''' added, on the thread the completion is posted to, so a slow handler delays the rest.
        ''' </summary>
        Public Event DataSyncForceCheckInCompleted As DataSyncForceCheckInCompletedEventHandler

        Public Event GetOverallMetricsCompleted As GetOverallMetricsCompletedEventHandler

        Public Event rptMIMETO002Completed As rptMIMETO002CompletedEventHandler

        Public Event rptMIMETO003Completed As rptMIMETO003CompletedEventHandler

        Public Event MIMETO_MachineRegistrationGetCompleted As MIMETO_MachineRegistrationGetCompletedEventHandler

        Public Event MIMETO_MachineRegistrationSetApprovedCompleted As MIMETO_MachineRegistrationSetApprovedCompletedEventHandler

        ''' <summary>
        ''' If every handler is removed before a pending GetAllDSHistoryAsync call finishes, its On
        ''' handler skips the raise. That call's result or error is then dropped with no signal.
        ''' </summary>
        Public Event GetAllDSHistoryCompleted As GetAllDSHistoryCompletedEventHandler

        ''' <summary>
        ''' With Wrapped, Literal style, the request is a single element named after the operation
        ''' in RequestNamespace. Invoke returns the response values as an array, with the return
        ''' value first. Invoke finds this method's SOAP description from the name string, so that
        ''' string must equal the method name. Renaming one without the other breaks the call at run
        ''' time.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/IsConnected", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function IsConnected() As Boolean
            ' New Object(-1) {} is an empty array: an upper bound of -1 gives zero elements, which
            ' matches an operation with no parameters.
            Dim results() As Object = Me.Invoke("IsConnected", New Object(-1) {})
            ' Faults never reach this line, because Invoke throws first (SoapException for a SOAP
            ' fault, WebException for a transport failure). In VB, CType(Nothing, Boolean) is
            ' False, so a missing value reads as not connected instead of throwing.
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' The callback passed here is not marshalled to the caller's SynchronizationContext,
        ''' unlike in IsConnectedAsync. Any UI work in it must be marshalled by the caller.
        ''' </summary>
        Public Function BeginIsConnected(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke returns once the request has started. The callback may run on a
            ' thread-pool thread rather than the caller's thread. asyncState comes back as the
            ' IAsyncResult's AsyncState, so the callback can find its context. The outcome,
            ' including any error, is read only by EndIsConnected.
            Return Me.BeginInvoke("IsConnected", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndIsConnected(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' EndInvoke blocks until the call finishes and rethrows any error the call raised. The
            ' asyncResult must be the one returned by BeginIsConnected.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is the return value here, as in IsConnected, so the same False-for-Nothing
            ' reading applies to the asynchronous result.
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' This overload passes Nothing as userState. A call started this way cannot be told apart
        ''' from other calls started without a state.
        ''' </summary>
        Public Overloads Sub IsConnectedAsync()
            ' Both overloads share the two-argument form, so any change to how an IsConnected call
            ' starts belongs there and covers both.
            Me.IsConnectedAsync(Nothing)
        End Sub

        Public Overloads Sub IsConnectedAsync(ByVal userState As Object)
            ' The callback is created once and reused, so every IsConnectedAsync call on this
            ' instance completes through the same handler.
            If (Me.IsConnectedOperationCompleted Is Nothing) Then
                ' The delegate is bound to this instance, so every completion reaches this proxy's
                ' OnIsConnectedOperationCompleted and its event, never another proxy's.
                Me.IsConnectedOperationCompleted = AddressOf Me.OnIsConnectedOperationCompleted
            End If
            ' InvokeAsync returns at once. Completion is posted through the SynchronizationContext
            ' that is current at this call, so handlers run on the UI thread when the call starts
            ' there. userState comes back in the event args and is the key CancelAsync uses to
            ' find this call.
            Me.InvokeAsync("IsConnected", New Object(-1) {}, Me.IsConnectedOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' This runs once for each IsConnectedAsync call, when the base class posts the completion.
        ''' If no handler is attached at that moment, the outcome is discarded; attaching one later
        ''' does not replay it.
        ''' </summary>
        Private Sub OnIsConnectedOperationCompleted(ByVal arg As Object)
            ' IsConnectedCompletedEvent is the hidden field that backs the event. Testing it skips
            ' the cast and the event-args allocation when no handler is attached.
            If (Not (Me.IsConnectedCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes InvokeCompletedEventArgs to this callback, so the cast
                ' matches what the base class supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged. When Error is
                ' set or Cancelled is True, Results holds no usable value.
                RaiseEvent IsConnectedCompleted(Me, New IsConnectedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The Boolean is sent as the only child element, named after the parameter. The string
        ''' result is returned as received, with no parsing on this side. CType(Nothing, String) is
        ''' Nothing, so callers may get Nothing rather than text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/MIMETO_ClinicsGetGeneralList", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function MIMETO_ClinicsGetGeneralList(ByVal bOnlyIsdownloadable As Boolean) As String
            ' The Boolean is boxed into element 0. XmlSerializer writes it as the text true or
            ' false, so passing True sends <bOnlyIsdownloadable>true</bOnlyIsdownloadable> inside
            ' the wrapper element.
            Dim results() As Object = Me.Invoke("MIMETO_ClinicsGetGeneralList", New Object() {bOnlyIsdownloadable})
            ' Invoke blocks this thread until a reply arrives or the base Timeout expires (100000
            ' ms unless changed). On a timeout it throws a WebException, and this cast never runs.
            Return CType(results(0),String)
        End Function

        Public Function BeginMIMETO_ClinicsGetGeneralList(ByVal bOnlyIsdownloadable As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form builds its own array, so it must keep the same element order
            ' as the synchronous one. Here that is just bOnlyIsdownloadable at index 0.
            Return Me.BeginInvoke("MIMETO_ClinicsGetGeneralList", New Object() {bOnlyIsdownloadable}, callback, asyncState)
        End Function

        Public Function EndMIMETO_ClinicsGetGeneralList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke rethrows any fault from the call here, on the thread that calls End, not
            ' inside the callback that was passed to Begin.
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' This overload passes Nothing as userState, the same as the other single-argument Async
        ''' overloads.
        ''' </summary>
        Public Overloads Sub MIMETO_ClinicsGetGeneralListAsync(ByVal bOnlyIsdownloadable As Boolean)
            Me.MIMETO_ClinicsGetGeneralListAsync(bOnlyIsdownloadable, Nothing)
        End Sub

        Public Overloads Sub MIMETO_ClinicsGetGeneralListAsync(ByVal bOnlyIsdownloadable As Boolean, ByVal userState As Object)
            If (Me.MIMETO_ClinicsGetGeneralListOperationCompleted Is Nothing) Then
                Me.MIMETO_ClinicsGetGeneralListOperationCompleted = AddressOf Me.OnMIMETO_ClinicsGetGeneralListOperationCompleted
            End If
            ' Each call builds a new argument array, so a call already started is unaffected by
            ' what the caller passes to a later call.
            Me.InvokeAsync("MIMETO_ClinicsGetGeneralList", New Object() {bOnlyIsdownloadable}, Me.MIMETO_ClinicsGetGeneralListOperationCompleted, userState)
        End Sub

        Private Sub OnMIMETO_ClinicsGetGeneralListOperationCompleted(ByVal arg As Object)
            If (Not (Me.MIMETO_ClinicsGetGeneralListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array from the base call goes to the typed args class. That
                ' class is constructed even when the call failed or was cancelled.
                RaiseEvent MIMETO_ClinicsGetGeneralListCompleted(Me, New MIMETO_ClinicsGetGeneralListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/GetDBInfo", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetDBInfo() As String
            ' The empty array makes the request wrapper carry no child elements. Only element 0 of
            ' the reply is read.
            Dim results() As Object = Me.Invoke("GetDBInfo", New Object(-1) {})
            Return CType(results(0),String)
        End Function

        Public Function BeginGetDBInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This uses the same empty array as the synchronous form. Without a later EndGetDBInfo
            ' call, the string result and any error from this request are never seen.
            Return Me.BeginInvoke("GetDBInfo", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndGetDBInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' The parameterless overload sends Nothing as userState. To cancel a GetDBInfoAsync call
        ''' through CancelAsync, start it with the other overload and a distinct object as
        ''' userState, then pass that same object to CancelAsync.
        ''' </summary>
        Public Overloads Sub GetDBInfoAsync()
            Me.GetDBInfoAsync(Nothing)
        End Sub

        Public Overloads Sub GetDBInfoAsync(ByVal userState As Object)
            If (Me.GetDBInfoOperationCompleted Is Nothing) Then
                Me.GetDBInfoOperationCompleted = AddressOf Me.OnGetDBInfoOperationCompleted
            End If
            Me.InvokeAsync("GetDBInfo", New Object(-1) {}, Me.GetDBInfoOperationCompleted, userState)
        End Sub

        Private Sub OnGetDBInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDBInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args are forwarded as received. The handler does not inspect Error, so a
                ' failed GetDBInfo call still raises this event, with Error set.
                RaiseEvent GetDBInfoCompleted(Me, New GetDBInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/MIMETO_ClinicsLoadByID", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function MIMETO_ClinicsLoadByID(ByVal pPK As String) As String
            ' pPK goes into the array as given. This method does not test it for Nothing or empty,
            ' so any such rule lies with the caller or the server.
            Dim results() As Object = Me.Invoke("MIMETO_ClinicsLoadByID", New Object() {pPK})
            Return CType(results(0),String)
        End Function

        Public Function BeginMIMETO_ClinicsLoadByID(ByVal pPK As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin builds the same one-element array. The IAsyncResult it returns is the handle
            ' EndMIMETO_ClinicsLoadByID needs for this call.
            Return Me.BeginInvoke("MIMETO_ClinicsLoadByID", New Object() {pPK}, callback, asyncState)
        End Function

        Public Function EndMIMETO_ClinicsLoadByID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub MIMETO_ClinicsLoadByIDAsync(ByVal pPK As String)
            Me.MIMETO_ClinicsLoadByIDAsync(pPK, Nothing)
        End Sub

        Public Overloads Sub MIMETO_ClinicsLoadByIDAsync(ByVal pPK As String, ByVal userState As Object)
            If (Me.MIMETO_ClinicsLoadByIDOperationCompleted Is Nothing) Then
                Me.MIMETO_ClinicsLoadByIDOperationCompleted = AddressOf Me.OnMIMETO_ClinicsLoadByIDOperationCompleted
            End If
            ' userState travels with this call and comes back unchanged in the completed args'
            ' UserState, next to the loaded string.
            Me.InvokeAsync("MIMETO_ClinicsLoadByID", New Object() {pPK}, Me.MIMETO_ClinicsLoadByIDOperationCompleted, userState)
        End Sub

        Private Sub OnMIMETO_ClinicsLoadByIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.MIMETO_ClinicsLoadByIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MIMETO_ClinicsLoadByIDCompleted(Me, New MIMETO_ClinicsLoadByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This has the same shape as MIMETO_ClinicsGetGeneralList, but the parameter is named
        ''' bOnlyDownloadable. In this style the element name comes from the parameter name, so
        ''' renaming a parameter here changes the XML the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/MIMETO_ClinicsGetAll", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function MIMETO_ClinicsGetAll(ByVal bOnlyDownloadable As Boolean) As String
            ' The element name comes from bOnlyDownloadable, so True sends
            ' <bOnlyDownloadable>true</bOnlyDownloadable>. That spelling differs from the element
            ' MIMETO_ClinicsGetGeneralList sends.
            Dim results() As Object = Me.Invoke("MIMETO_ClinicsGetAll", New Object() {bOnlyDownloadable})
            Return CType(results(0),String)
        End Function

        Public Function BeginMIMETO_ClinicsGetAll(ByVal bOnlyDownloadable As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MIMETO_ClinicsGetAll", New Object() {bOnlyDownloadable}, callback, asyncState)
        End Function

        Public Function EndMIMETO_ClinicsGetAll(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' With no ByRef parameters, the reply array holds only the return value, so element 0
            ' is the list string and the Boolean input does not come back.
            Return CType(results(0),String)
        End Function

        Public Overloads Sub MIMETO_ClinicsGetAllAsync(ByVal bOnlyDownloadable As Boolean)
            Me.MIMETO_ClinicsGetAllAsync(bOnlyDownloadable, Nothing)
        End Sub

        Public Overloads Sub MIMETO_ClinicsGetAllAsync(ByVal bOnlyDownloadable As Boolean, ByVal userState As Object)
            If (Me.MIMETO_ClinicsGetAllOperationCompleted Is Nothing) Then
                Me.MIMETO_ClinicsGetAllOperationCompleted = AddressOf Me.OnMIMETO_ClinicsGetAllOperationCompleted
            End If
            ' Suppose MIMETO_ClinicsGetAllAsync is started twice, once with True and once with
            ' False. Both completions arrive through the same event, and only UserState, not the
            ' flag, tells them apart in the args.
            Me.InvokeAsync("MIMETO_ClinicsGetAll", New Object() {bOnlyDownloadable}, Me.MIMETO_ClinicsGetAllOperationCompleted, userState)
        End Sub

        Private Sub OnMIMETO_ClinicsGetAllOperationCompleted(ByVal arg As Object)
            If (Not (Me.MIMETO_ClinicsGetAllCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MIMETO_ClinicsGetAllCompleted(Me, New MIMETO_ClinicsGetAllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The "&amp;" joins the two halves into a single action URI with no gap, so any re-wrap
        ''' must keep the split inside the name. The values go in the order sAgencyID, then
        ''' sServiceSiteID. Invoke matches array entries to parameters by position, so all forms
        ''' must keep that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/MIMETO_ClinicsGetAllByAgencyIDServiceSite"& _ 
            "ID", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function MIMETO_ClinicsGetAllByAgencyIDServiceSiteID(ByVal sAgencyID As String, ByVal sServiceSiteID As String) As String
            ' The array order here must match the parameter order in the signature above.
            Dim results() As Object = Me.Invoke("MIMETO_ClinicsGetAllByAgencyIDServiceSiteID", New Object() {sAgencyID, sServiceSiteID})
            ' Neither sAgencyID nor sServiceSiteID is ByRef, so the reply array carries only the
            ' return value at index 0.
            Return CType(results(0),String)
        End Function

        Public Function BeginMIMETO_ClinicsGetAllByAgencyIDServiceSiteID(ByVal sAgencyID As String, ByVal sServiceSiteID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Example: calling with ("12", "7") puts "12" at index 0 and "7" at index 1, so the
            ' server reads agency 12 and service site 7. Swapping the entries would send 7 as the
            ' agency.
            Return Me.BeginInvoke("MIMETO_ClinicsGetAllByAgencyIDServiceSiteID", New Object() {sAgencyID, sServiceSiteID}, callback, asyncState)
        End Function

        Public Function EndMIMETO_ClinicsGetAllByAgencyIDServiceSiteID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub MIMETO_ClinicsGetAllByAgencyIDServiceSiteIDAsync(ByVal sAgencyID As String, ByVal sServiceSiteID As String)
            ' The two-argument overload appends Nothing as userState without reordering, so
            ' sAgencyID still comes before sServiceSiteID.
            Me.MIMETO_ClinicsGetAllByAgencyIDServiceSiteIDAsync(sAgencyID, sServiceSiteID, Nothing)
        End Sub

        Public Overloads Sub MIMETO_ClinicsGetAllByAgencyIDServiceSiteIDAsync(ByVal sAgencyID As String, ByVal sServiceSiteID As String, ByVal userState As Object)
            If (Me.MIMETO_ClinicsGetAllByAgencyIDServiceSiteIDOperationCompleted Is Nothing) Then
                Me.MIMETO_ClinicsGetAllByAgencyIDServiceSiteIDOperationCompleted = AddressOf Me.OnMIMETO_ClinicsGetAllByAgencyIDServiceSiteIDOperationCompleted
            End If
            Me.InvokeAsync("MIMETO_ClinicsGetAllByAgencyIDServiceSiteID", New Object() {sAgencyID, sServiceSiteID}, Me.MIMETO_ClinicsGetAllByAgencyIDServiceSiteIDOperationCompleted, userState)
        End Sub

        Private Sub OnMIMETO_ClinicsGetAllByAgencyIDServiceSiteIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.MIMETO_ClinicsGetAllByAgencyIDServiceSiteIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MIMETO_ClinicsGetAllByAgencyIDServiceSiteIDCompleted(Me, New MIMETO_ClinicsGetAllByAgencyIDServiceSiteIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This is a Sub: Invoke's result array is discarded, and success means only that no
        ''' exception was thrown. The Async form completes with plain AsyncCompletedEventArgs, which
        ''' carry no result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/MIMETO_ClinicsUpdate", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Sub MIMETO_ClinicsUpdate(ByVal pMIMETO_Clinics As String)
            ' Invoke still waits for the full reply before returning, so this call blocks for the
            ' whole round trip even though nothing is read from the reply.
            Me.Invoke("MIMETO_ClinicsUpdate", New Object() {pMIMETO_Clinics})
        End Sub

        Public Function BeginMIMETO_ClinicsUpdate(ByVal pMIMETO_Clinics As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin for a void operation still returns an IAsyncResult. EndMIMETO_ClinicsUpdate
            ' must be called with it to learn whether the server faulted.
            Return Me.BeginInvoke("MIMETO_ClinicsUpdate", New Object() {pMIMETO_Clinics}, callback, asyncState)
        End Function

        Public Sub EndMIMETO_ClinicsUpdate(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke's array is ignored. This line exists to rethrow any error from the call
            ' and to finish it.
            Me.EndInvoke(asyncResult)
        End Sub

        Public Overloads Sub MIMETO_ClinicsUpdateAsync(ByVal pMIMETO_Clinics As String)
            Me.MIMETO_ClinicsUpdateAsync(pMIMETO_Clinics, Nothing)
        End Sub

        Public Overloads Sub MIMETO_ClinicsUpdateAsync(ByVal pMIMETO_Clinics As String, ByVal userState As Object)
            If (Me.MIMETO_ClinicsUpdateOperationCompleted Is Nothing) Then
                Me.MIMETO_ClinicsUpdateOperationCompleted = AddressOf Me.OnMIMETO_ClinicsUpdateOperationCompleted
            End If
            ' pMIMETO_Clinics is sent as one string element named after the parameter. Its content
            ' is not parsed or checked on this side.
            Me.InvokeAsync("MIMETO_ClinicsUpdate", New Object() {pMIMETO_Clinics}, Me.MIMETO_ClinicsUpdateOperationCompleted, userState)
        End Sub

        Private Sub OnMIMETO_ClinicsUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.MIMETO_ClinicsUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A void operation has no result, so AsyncCompletedEventArgs is used in place of a
                ' typed args class. Handlers tell success from failure by checking Error and
                ' Cancelled.
                RaiseEvent MIMETO_ClinicsUpdateCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This has the same shape as MIMETO_ClinicsUpdate but uses a different SoapAction and
        ''' parameter name, so the two are not interchangeable on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/MIMETO_ClinicsUpdateSingle", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Sub MIMETO_ClinicsUpdateSingle(ByVal pMIMETO_Clinic As String)
            ' The element is named pMIMETO_Clinic, in the singular, and that is the name the
            ' server matches on. The plural name belongs to MIMETO_ClinicsUpdate.
            Me.Invoke("MIMETO_ClinicsUpdateSingle", New Object() {pMIMETO_Clinic})
        End Sub

        Public Function BeginMIMETO_ClinicsUpdateSingle(ByVal pMIMETO_Clinic As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MIMETO_ClinicsUpdateSingle", New Object() {pMIMETO_Clinic}, callback, asyncState)
        End Function

        Public Sub EndMIMETO_ClinicsUpdateSingle(ByVal asyncResult As System.IAsyncResult)
            ' Like the other void End methods, this returns nothing and is called only so that
            ' errors are rethrown.
            Me.EndInvoke(asyncResult)
        End Sub

        Public Overloads Sub MIMETO_ClinicsUpdateSingleAsync(ByVal pMIMETO_Clinic As String)
            Me.MIMETO_ClinicsUpdateSingleAsync(pMIMETO_Clinic, Nothing)
        End Sub

        Public Overloads Sub MIMETO_ClinicsUpdateSingleAsync(ByVal pMIMETO_Clinic As String, ByVal userState As Object)
            If (Me.MIMETO_ClinicsUpdateSingleOperationCompleted Is Nothing) Then
                Me.MIMETO_ClinicsUpdateSingleOperationCompleted = AddressOf Me.OnMIMETO_ClinicsUpdateSingleOperationCompleted
            End If
            ' userState comes back in AsyncCompletedEventArgs.UserState. It is the only way a
            ' handler can tell which clinic this completion was for.
            Me.InvokeAsync("MIMETO_ClinicsUpdateSingle", New Object() {pMIMETO_Clinic}, Me.MIMETO_ClinicsUpdateSingleOperationCompleted, userState)
        End Sub

        Private Sub OnMIMETO_ClinicsUpdateSingleOperationCompleted(ByVal arg As Object)
            If (Not (Me.MIMETO_ClinicsUpdateSingleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' There is no typed args class here. Handlers for this event get
                ' AsyncCompletedEventArgs, and casting them to a typed results class fails.
                RaiseEvent MIMETO_ClinicsUpdateSingleCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' sPK is sent as given, with no check on this side. As with the other void operations, the
        ''' only signal of failure is an exception or Error in the completed args.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/MIMETO_ClinicsDelete", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Sub MIMETO_ClinicsDelete(ByVal sPK As String)
            ' The request carries only the sPK element. Whether any row was deleted is not
            ' reported back, because the reply is not read.
            Me.Invoke("MIMETO_ClinicsDelete", New Object() {sPK})
        End Sub

        Public Function BeginMIMETO_ClinicsDelete(ByVal sPK As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MIMETO_ClinicsDelete", New Object() {sPK}, callback, asyncState)
        End Function

        Public Sub EndMIMETO_ClinicsDelete(ByVal asyncResult As System.IAsyncResult)
            ' A fault raised by the delete reaches the caller here, not in Begin, because
            ' BeginInvoke only starts the request.
            Me.EndInvoke(asyncResult)
        End Sub

        Public Overloads Sub MIMETO_ClinicsDeleteAsync(ByVal sPK As String)
            Me.MIMETO_ClinicsDeleteAsync(sPK, Nothing)
        End Sub

        Public Overloads Sub MIMETO_ClinicsDeleteAsync(ByVal sPK As String, ByVal userState As Object)
            If (Me.MIMETO_ClinicsDeleteOperationCompleted Is Nothing) Then
                Me.MIMETO_ClinicsDeleteOperationCompleted = AddressOf Me.OnMIMETO_ClinicsDeleteOperationCompleted
            End If
            ' Calling this twice with the same sPK starts two separate requests. Nothing here
            ' merges or skips duplicates.
            Me.InvokeAsync("MIMETO_ClinicsDelete", New Object() {sPK}, Me.MIMETO_ClinicsDeleteOperationCompleted, userState)
        End Sub

        Private Sub OnMIMETO_ClinicsDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.MIMETO_ClinicsDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should check Error on these args before treating the clinic as deleted,
                ' because the event is raised for failed calls too.
                RaiseEvent MIMETO_ClinicsDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The action URI is split across two lines; the halves join with no gap. The single string
        ''' parameter becomes the pSelectedClinicID element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/MIMETO_SkeletonsForSelectedClinicGetBy"& _ 
            "SelectedClinicID", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function MIMETO_SkeletonsForSelectedClinicGetBySelectedClinicID(ByVal pSelectedClinicID As String) As String
            ' Invoke blocks here for the round trip. The String in element 0 is returned
            ' untouched.
            Dim results() As Object = Me.Invoke("MIMETO_SkeletonsForSelectedClinicGetBySelectedClinicID", New Object() {pSelectedClinicID})
            Return CType(results(0),String)
        End Function

        Public Function BeginMIMETO_SkeletonsForSelectedClinicGetBySelectedClinicID(ByVal pSelectedClinicID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MIMETO_SkeletonsForSelectedClinicGetBySelectedClinicID", New Object() {pSelectedClinicID}, callback, asyncState)
        End Function

        Public Function EndMIMETO_SkeletonsForSelectedClinicGetBySelectedClinicID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub MIMETO_SkeletonsForSelectedClinicGetBySelectedClinicIDAsync(ByVal pSelectedClinicID As String)
            Me.MIMETO_SkeletonsForSelectedClinicGetBySelectedClinicIDAsync(pSelectedClinicID, Nothing)
        End Sub

        Public Overloads Sub MIMETO_SkeletonsForSelectedClinicGetBySelectedClinicIDAsync(ByVal pSelectedClinicID As String, ByVal userState As Object)
            If (Me.MIMETO_SkeletonsForSelectedClinicGetBySelectedClinicIDOperationCompleted Is Nothing) Then
                Me.MIMETO_SkeletonsForSelectedClinicGetBySelectedClinicIDOperationCompleted = AddressOf Me.OnMIMETO_SkeletonsForSelectedClinicGetBySelectedClinicIDOperationCompleted
            End If
            ' Each call passes its own userState, so lookups for different clinics can be told
            ' apart only through the UserState each carries back.
            Me.InvokeAsync("MIMETO_SkeletonsForSelectedClinicGetBySelectedClinicID", New Object() {pSelectedClinicID}, Me.MIMETO_SkeletonsForSelectedClinicGetBySelectedClinicIDOperationCompleted, userState)
        End Sub

        Private Sub OnMIMETO_SkeletonsForSelectedClinicGetBySelectedClinicIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.MIMETO_SkeletonsForSelectedClinicGetBySelectedClinicIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MIMETO_SkeletonsForSelectedClinicGetBySelectedClinicIDCompleted(Me, New MIMETO_SkeletonsForSelectedClinicGetBySelectedClinicIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The Integer result is cast with CType. In VB, CType(Nothing, Integer) is 0, so a missing
        ''' value would read as 0 rather than throw.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/MIMETO_SkeletonsForSelectedClinicInse"& _ 
            "rt", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function MIMETO_SkeletonsForSelectedClinicInsert(ByVal pDT As String) As Integer
            ' pDT here is a String, sent as the element content; its format is not checked on this
            ' side.
            Dim results() As Object = Me.Invoke("MIMETO_SkeletonsForSelectedClinicInsert", New Object() {pDT})
            ' Example: a reply of 3 is unboxed to the Integer 3. A reply of 0 and a missing value
            ' both give 0, so 0 alone does not show which happened.
            Return CType(results(0),Integer)
        End Function

        Public Function BeginMIMETO_SkeletonsForSelectedClinicInsert(ByVal pDT As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' pDT is a String in this operation, unlike the DataTable parameters of
            ' CheckoutMachineList and the reports, so the Begin form sends it as plain element
            ' text.
            Return Me.BeginInvoke("MIMETO_SkeletonsForSelectedClinicInsert", New Object() {pDT}, callback, asyncState)
        End Function

        Public Function EndMIMETO_SkeletonsForSelectedClinicInsert(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' This does the same Integer unboxing as the synchronous form. The value is passed up
            ' without interpretation.
            Return CType(results(0),Integer)
        End Function

        Public Overloads Sub MIMETO_SkeletonsForSelectedClinicInsertAsync(ByVal pDT As String)
            Me.MIMETO_SkeletonsForSelectedClinicInsertAsync(pDT, Nothing)
        End Sub

        Public Overloads Sub MIMETO_SkeletonsForSelectedClinicInsertAsync(ByVal pDT As String, ByVal userState As Object)
            If (Me.MIMETO_SkeletonsForSelectedClinicInsertOperationCompleted Is Nothing) Then
                Me.MIMETO_SkeletonsForSelectedClinicInsertOperationCompleted = AddressOf Me.OnMIMETO_SkeletonsForSelectedClinicInsertOperationCompleted
            End If
            Me.InvokeAsync("MIMETO_SkeletonsForSelectedClinicInsert", New Object() {pDT}, Me.MIMETO_SkeletonsForSelectedClinicInsertOperationCompleted, userState)
        End Sub

        Private Sub OnMIMETO_SkeletonsForSelectedClinicInsertOperationCompleted(ByVal arg As Object)
            If (Not (Me.MIMETO_SkeletonsForSelectedClinicInsertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the Results array, whose element 0 is the boxed Integer
                ' from the server.
                RaiseEvent MIMETO_SkeletonsForSelectedClinicInsertCompleted(Me, New MIMETO_SkeletonsForSelectedClinicInsertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This takes the same single pDT string as the Insert operation above and returns an
        ''' Integer the same way. Only the SoapAction and the name string differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/MIMETO_SkeletonsForSelectedClinicDele"& _ 
            "teBySelectedAndSkeletonClinicID", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function MIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicID(ByVal pDT As String) As Integer
            ' This blocks the calling thread for the full round trip, so calling it from a UI
            ' thread freezes that thread until the reply arrives or the timeout expires.
            Dim results() As Object = Me.Invoke("MIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicID", New Object() {pDT})
            Return CType(results(0),Integer)
        End Function

        Public Function BeginMIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicID(ByVal pDT As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicID", New Object() {pDT}, callback, asyncState)
        End Function

        Public Function EndMIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicID(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function

        Public Overloads Sub MIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicIDAsync(ByVal pDT As String)
            Me.MIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicIDAsync(pDT, Nothing)
        End Sub

        Public Overloads Sub MIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicIDAsync(ByVal pDT As String, ByVal userState As Object)
            If (Me.MIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicIDOperationCompleted Is Nothing) Then
                Me.MIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicIDOperationCompleted = AddressOf Me.OnMIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicIDOperationCompleted
            End If
            ' The callback field is filled once per instance. From then on every call of this
            ' operation completes through the same On handler and event.
            Me.InvokeAsync("MIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicID", New Object() {pDT}, Me.MIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicIDOperationCompleted, userState)
        End Sub

        Private Sub OnMIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.MIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicIDCompleted(Me, New MIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This is a void operation with one string parameter. Its completed event uses
        ''' AsyncCompletedEventArgs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/MIMETO_SkeletonsForSelectedClinicDele"& _ 
            "teByClinicID", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Sub MIMETO_SkeletonsForSelectedClinicDeleteByClinicID(ByVal sClinicIDBeingDeleted As String)
            ' The Object array has one entry, so the request wrapper holds exactly one child,
            ' sClinicIDBeingDeleted, in the request namespace.
            Me.Invoke("MIMETO_SkeletonsForSelectedClinicDeleteByClinicID", New Object() {sClinicIDBeingDeleted})
        End Sub

        Public Function BeginMIMETO_SkeletonsForSelectedClinicDeleteByClinicID(ByVal sClinicIDBeingDeleted As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MIMETO_SkeletonsForSelectedClinicDeleteByClinicID", New Object() {sClinicIDBeingDeleted}, callback, asyncState)
        End Function

        Public Sub EndMIMETO_SkeletonsForSelectedClinicDeleteByClinicID(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub

        Public Overloads Sub MIMETO_SkeletonsForSelectedClinicDeleteByClinicIDAsync(ByVal sClinicIDBeingDeleted As String)
            Me.MIMETO_SkeletonsForSelectedClinicDeleteByClinicIDAsync(sClinicIDBeingDeleted, Nothing)
        End Sub

        Public Overloads Sub MIMETO_SkeletonsForSelectedClinicDeleteByClinicIDAsync(ByVal sClinicIDBeingDeleted As String, ByVal userState As Object)
            If (Me.MIMETO_SkeletonsForSelectedClinicDeleteByClinicIDOperationCompleted Is Nothing) Then
                Me.MIMETO_SkeletonsForSelectedClinicDeleteByClinicIDOperationCompleted = AddressOf Me.OnMIMETO_SkeletonsForSelectedClinicDeleteByClinicIDOperationCompleted
            End If
            Me.InvokeAsync("MIMETO_SkeletonsForSelectedClinicDeleteByClinicID", New Object() {sClinicIDBeingDeleted}, Me.MIMETO_SkeletonsForSelectedClinicDeleteByClinicIDOperationCompleted, userState)
        End Sub

        Private Sub OnMIMETO_SkeletonsForSelectedClinicDeleteByClinicIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.MIMETO_SkeletonsForSelectedClinicDeleteByClinicIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MIMETO_SkeletonsForSelectedClinicDeleteByClinicIDCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This has the same shape as MIMETO_SkeletonsForSelectedClinicDeleteByClinicID but is keyed
        ''' by sAgencyIDBeingDeleted. The action URI is split in the same way.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/MIMETO_SkeletonsForSelectedClinicDele"& _ 
            "teByAgencyID", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Sub MIMETO_SkeletonsForSelectedClinicDeleteByAgencyID(ByVal sAgencyIDBeingDeleted As String)
            Me.Invoke("MIMETO_SkeletonsForSelectedClinicDeleteByAgencyID", New Object() {sAgencyIDBeingDeleted})
        End Sub

        Public Function BeginMIMETO_SkeletonsForSelectedClinicDeleteByAgencyID(ByVal sAgencyIDBeingDeleted As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MIMETO_SkeletonsForSelectedClinicDeleteByAgencyID", New Object() {sAgencyIDBeingDeleted}, callback, asyncState)
        End Function

        Public Sub EndMIMETO_SkeletonsForSelectedClinicDeleteByAgencyID(ByVal asyncResult As System.IAsyncResult)
            ' This is where a fault from the delete is rethrown. If End is never called, the
            ' outcome of the request stays unread.
            Me.EndInvoke(asyncResult)
        End Sub

        Public Overloads Sub MIMETO_SkeletonsForSelectedClinicDeleteByAgencyIDAsync(ByVal sAgencyIDBeingDeleted As String)
            Me.MIMETO_SkeletonsForSelectedClinicDeleteByAgencyIDAsync(sAgencyIDBeingDeleted, Nothing)
        End Sub

        Public Overloads Sub MIMETO_SkeletonsForSelectedClinicDeleteByAgencyIDAsync(ByVal sAgencyIDBeingDeleted As String, ByVal userState As Object)
            If (Me.MIMETO_SkeletonsForSelectedClinicDeleteByAgencyIDOperationCompleted Is Nothing) Then
                Me.MIMETO_SkeletonsForSelectedClinicDeleteByAgencyIDOperationCompleted = AddressOf Me.OnMIMETO_SkeletonsForSelectedClinicDeleteByAgencyIDOperationCompleted
            End If
            Me.InvokeAsync("MIMETO_SkeletonsForSelectedClinicDeleteByAgencyID", New Object() {sAgencyIDBeingDeleted}, Me.MIMETO_SkeletonsForSelectedClinicDeleteByAgencyIDOperationCompleted, userState)
        End Sub

        Private Sub OnMIMETO_SkeletonsForSelectedClinicDeleteByAgencyIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.MIMETO_SkeletonsForSelectedClinicDeleteByAgencyIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MIMETO_SkeletonsForSelectedClinicDeleteByAgencyIDCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This takes no parameters, so every form sends the empty array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/MIMETO_DownloadSettingsGetAll", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function MIMETO_DownloadSettingsGetAll() As String
            ' The synchronous form blocks for the whole round trip. The Begin and Async forms
            ' below keep the caller's thread free while the list is fetched.
            Dim results() As Object = Me.Invoke("MIMETO_DownloadSettingsGetAll", New Object(-1) {})
            Return CType(results(0),String)
        End Function

        Public Function BeginMIMETO_DownloadSettingsGetAll(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MIMETO_DownloadSettingsGetAll", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndMIMETO_DownloadSettingsGetAll(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub MIMETO_DownloadSettingsGetAllAsync()
            Me.MIMETO_DownloadSettingsGetAllAsync(Nothing)
        End Sub

        Public Overloads Sub MIMETO_DownloadSettingsGetAllAsync(ByVal userState As Object)
            If (Me.MIMETO_DownloadSettingsGetAllOperationCompleted Is Nothing) Then
                Me.MIMETO_DownloadSettingsGetAllOperationCompleted = AddressOf Me.OnMIMETO_DownloadSettingsGetAllOperationCompleted
            End If
            ' The list string arrives inside the Results array passed to the typed args, not as a
            ' return value, because InvokeAsync returns immediately.
            Me.InvokeAsync("MIMETO_DownloadSettingsGetAll", New Object(-1) {}, Me.MIMETO_DownloadSettingsGetAllOperationCompleted, userState)
        End Sub

        Private Sub OnMIMETO_DownloadSettingsGetAllOperationCompleted(ByVal arg As Object)
            If (Not (Me.MIMETO_DownloadSettingsGetAllCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MIMETO_DownloadSettingsGetAllCompleted(Me, New MIMETO_DownloadSettingsGetAllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' nID is an Integer, so it is sent as a number and can never be Nothing. The caller must
        ''' supply a real value, because 0 is sent like any other.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/MIMETO_DownloadSettingsLoadByID", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function MIMETO_DownloadSettingsLoadByID(ByVal nID As Integer) As String
            ' nID is boxed into the array. With nID = 42 the request carries <nID>42</nID>, and
            ' the whole Integer range passes through unchecked.
            Dim results() As Object = Me.Invoke("MIMETO_DownloadSettingsLoadByID", New Object() {nID})
            Return CType(results(0),String)
        End Function

        Public Function BeginMIMETO_DownloadSettingsLoadByID(ByVal nID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MIMETO_DownloadSettingsLoadByID", New Object() {nID}, callback, asyncState)
        End Function

        Public Function EndMIMETO_DownloadSettingsLoadByID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is cast to String as in the synchronous form. An ID with no match returns
            ' whatever string the server sends for it.
            Return CType(results(0),String)
        End Function

        Public Overloads Sub MIMETO_DownloadSettingsLoadByIDAsync(ByVal nID As Integer)
            Me.MIMETO_DownloadSettingsLoadByIDAsync(nID, Nothing)
        End Sub

        Public Overloads Sub MIMETO_DownloadSettingsLoadByIDAsync(ByVal nID As Integer, ByVal userState As Object)
            If (Me.MIMETO_DownloadSettingsLoadByIDOperationCompleted Is Nothing) Then
                Me.MIMETO_DownloadSettingsLoadByIDOperationCompleted = AddressOf Me.OnMIMETO_DownloadSettingsLoadByIDOperationCompleted
            End If
            ' nID is an Integer, so boxing it here captures its current value. Changing the
            ' caller's variable after this line does not change the request.
            Me.InvokeAsync("MIMETO_DownloadSettingsLoadByID", New Object() {nID}, Me.MIMETO_DownloadSettingsLoadByIDOperationCompleted, userState)
        End Sub

        Private Sub OnMIMETO_DownloadSettingsLoadByIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.MIMETO_DownloadSettingsLoadByIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MIMETO_DownloadSettingsLoadByIDCompleted(Me, New MIMETO_DownloadSettingsLoadByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The Integer result is cast with CType, so a missing value becomes 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/MIMETO_DownloadSettingsSave", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function MIMETO_DownloadSettingsSave(ByVal pBO As String) As Integer
            ' Example: a reply of 17 is unboxed and returned as 17. pBO goes out as one string
            ' element named pBO.
            Dim results() As Object = Me.Invoke("MIMETO_DownloadSettingsSave", New Object() {pBO})
            Return CType(results(0),Integer)
        End Function

        Public Function BeginMIMETO_DownloadSettingsSave(ByVal pBO As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MIMETO_DownloadSettingsSave", New Object() {pBO}, callback, asyncState)
        End Function

        Public Function EndMIMETO_DownloadSettingsSave(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is unboxed the same way in the End form, so the Integer seen here matches
            ' what the synchronous call would return.
            Return CType(results(0),Integer)
        End Function

        Public Overloads Sub MIMETO_DownloadSettingsSaveAsync(ByVal pBO As String)
            Me.MIMETO_DownloadSettingsSaveAsync(pBO, Nothing)
        End Sub

        Public Overloads Sub MIMETO_DownloadSettingsSaveAsync(ByVal pBO As String, ByVal userState As Object)
            If (Me.MIMETO_DownloadSettingsSaveOperationCompleted Is Nothing) Then
                Me.MIMETO_DownloadSettingsSaveOperationCompleted = AddressOf Me.OnMIMETO_DownloadSettingsSaveOperationCompleted
            End If
            ' The typed args for this call carry the Integer in their Results array. The handler
            ' must read it there, because this Sub returns nothing.
            Me.InvokeAsync("MIMETO_DownloadSettingsSave", New Object() {pBO}, Me.MIMETO_DownloadSettingsSaveOperationCompleted, userState)
        End Sub

        Private Sub OnMIMETO_DownloadSettingsSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.MIMETO_DownloadSettingsSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MIMETO_DownloadSettingsSaveCompleted(Me, New MIMETO_DownloadSettingsSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This sends sChangeList as one string element and returns an Integer; CType(Nothing,
        ''' Integer) gives 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/ProcessMIMETOPreloadTableDataUpdates", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function ProcessMIMETOPreloadTableDataUpdates(ByVal sChangeList As String) As Integer
            ' Example: a reply of 5 returns 5 and a reply of 0 returns 0. The value is passed up
            ' without interpretation.
            Dim results() As Object = Me.Invoke("ProcessMIMETOPreloadTableDataUpdates", New Object() {sChangeList})
            Return CType(results(0),Integer)
        End Function

        Public Function BeginProcessMIMETOPreloadTableDataUpdates(ByVal sChangeList As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ProcessMIMETOPreloadTableDataUpdates", New Object() {sChangeList}, callback, asyncState)
        End Function

        Public Function EndProcessMIMETOPreloadTableDataUpdates(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' End rethrows any fault here. A fault therefore never shows up as an Integer, only as
            ' an exception.
            Return CType(results(0),Integer)
        End Function

        Public Overloads Sub ProcessMIMETOPreloadTableDataUpdatesAsync(ByVal sChangeList As String)
            Me.ProcessMIMETOPreloadTableDataUpdatesAsync(sChangeList, Nothing)
        End Sub

        Public Overloads Sub ProcessMIMETOPreloadTableDataUpdatesAsync(ByVal sChangeList As String, ByVal userState As Object)
            If (Me.ProcessMIMETOPreloadTableDataUpdatesOperationCompleted Is Nothing) Then
                Me.ProcessMIMETOPreloadTableDataUpdatesOperationCompleted = AddressOf Me.OnProcessMIMETOPreloadTableDataUpdatesOperationCompleted
            End If
            ' sChangeList goes into a new one-element array for this call. userState rides
            ' alongside it to the completed event.
            Me.InvokeAsync("ProcessMIMETOPreloadTableDataUpdates", New Object() {sChangeList}, Me.ProcessMIMETOPreloadTableDataUpdatesOperationCompleted, userState)
        End Sub

        Private Sub OnProcessMIMETOPreloadTableDataUpdatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.ProcessMIMETOPreloadTableDataUpdatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ProcessMIMETOPreloadTableDataUpdatesCompleted(Me, New ProcessMIMETOPreloadTableDataUpdatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The values go in the order sDescription, then nExcludeID. Both the array and the
        ''' signature must keep that order. A missing Boolean result reads as False.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/MIMETO_DownloadSettingsCheckDescriptio"& _ 
            "nAreadyInDatabase", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function MIMETO_DownloadSettingsCheckDescriptionAreadyInDatabase(ByVal sDescription As String, ByVal nExcludeID As Integer) As Boolean
            ' Example: ("Weekly", 8) puts "Weekly" at index 0 and 8 at index 1, so the server sees
            ' sDescription Weekly and nExcludeID 8. A reply of true returns True. Swapping the
            ' entries here alone would send 8 as the description.
            Dim results() As Object = Me.Invoke("MIMETO_DownloadSettingsCheckDescriptionAreadyInDatabase", New Object() {sDescription, nExcludeID})
            Return CType(results(0),Boolean)
        End Function

        Public Function BeginMIMETO_DownloadSettingsCheckDescriptionAreadyInDatabase(ByVal sDescription As String, ByVal nExcludeID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form uses the same two-element order, with the boxed nExcludeID at index
            ' 1.
            Return Me.BeginInvoke("MIMETO_DownloadSettingsCheckDescriptionAreadyInDatabase", New Object() {sDescription, nExcludeID}, callback, asyncState)
        End Function

        Public Function EndMIMETO_DownloadSettingsCheckDescriptionAreadyInDatabase(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub MIMETO_DownloadSettingsCheckDescriptionAreadyInDatabaseAsync(ByVal sDescription As String, ByVal nExcludeID As Integer)
            Me.MIMETO_DownloadSettingsCheckDescriptionAreadyInDatabaseAsync(sDescription, nExcludeID, Nothing)
        End Sub

        Public Overloads Sub MIMETO_DownloadSettingsCheckDescriptionAreadyInDatabaseAsync(ByVal sDescription As String, ByVal nExcludeID As Integer, ByVal userState As Object)
            If (Me.MIMETO_DownloadSettingsCheckDescriptionAreadyInDatabaseOperationCompleted Is Nothing) Then
                Me.MIMETO_DownloadSettingsCheckDescriptionAreadyInDatabaseOperationCompleted = AddressOf Me.OnMIMETO_DownloadSettingsCheckDescriptionAreadyInDatabaseOperationCompleted
            End If
            ' The Integer nExcludeID is boxed into the array exactly as in the synchronous form,
            ' so both forms send identical requests.
            Me.InvokeAsync("MIMETO_DownloadSettingsCheckDescriptionAreadyInDatabase", New Object() {sDescription, nExcludeID}, Me.MIMETO_DownloadSettingsCheckDescriptionAreadyInDatabaseOperationCompleted, userState)
        End Sub

        Private Sub OnMIMETO_DownloadSettingsCheckDescriptionAreadyInDatabaseOperationCompleted(ByVal arg As Object)
            If (Not (Me.MIMETO_DownloadSettingsCheckDescriptionAreadyInDatabaseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MIMETO_DownloadSettingsCheckDescriptionAreadyInDatabaseCompleted(Me, New MIMETO_DownloadSettingsCheckDescriptionAreadyInDatabaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' A missing Boolean result reads as False, because CType(Nothing, Boolean) is False.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/MIMETO_DownloadSettingsCheckIDCanBeDel"& _ 
            "eted", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function MIMETO_DownloadSettingsCheckIDCanBeDeleted(ByVal nIDToTest As Integer) As Boolean
            ' A false reply and a missing value both give False here, so a False result alone does
            ' not prove the server reported a value.
            Dim results() As Object = Me.Invoke("MIMETO_DownloadSettingsCheckIDCanBeDeleted", New Object() {nIDToTest})
            Return CType(results(0),Boolean)
        End Function

        Public Function BeginMIMETO_DownloadSettingsCheckIDCanBeDeleted(ByVal nIDToTest As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' nIDToTest is boxed into a one-element array. The Boolean outcome is read only when
            ' EndMIMETO_DownloadSettingsCheckIDCanBeDeleted is called with this IAsyncResult.
            Return Me.BeginInvoke("MIMETO_DownloadSettingsCheckIDCanBeDeleted", New Object() {nIDToTest}, callback, asyncState)
        End Function

        Public Function EndMIMETO_DownloadSettingsCheckIDCanBeDeleted(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub MIMETO_DownloadSettingsCheckIDCanBeDeletedAsync(ByVal nIDToTest As Integer)
            Me.MIMETO_DownloadSettingsCheckIDCanBeDeletedAsync(nIDToTest, Nothing)
        End Sub

        Public Overloads Sub MIMETO_DownloadSettingsCheckIDCanBeDeletedAsync(ByVal nIDToTest As Integer, ByVal userState As Object)
            If (Me.MIMETO_DownloadSettingsCheckIDCanBeDeletedOperationCompleted Is Nothing) Then
                Me.MIMETO_DownloadSettingsCheckIDCanBeDeletedOperationCompleted = AddressOf Me.OnMIMETO_DownloadSettingsCheckIDCanBeDeletedOperationCompleted
            End If
            ' The completed args for this call carry the Boolean in their Results array. A handler
            ' that checks Error first avoids reading a value from a failed call.
            Me.InvokeAsync("MIMETO_DownloadSettingsCheckIDCanBeDeleted", New Object() {nIDToTest}, Me.MIMETO_DownloadSettingsCheckIDCanBeDeletedOperationCompleted, userState)
        End Sub

        Private Sub OnMIMETO_DownloadSettingsCheckIDCanBeDeletedOperationCompleted(ByVal arg As Object)
            If (Not (Me.MIMETO_DownloadSettingsCheckIDCanBeDeletedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MIMETO_DownloadSettingsCheckIDCanBeDeletedCompleted(Me, New MIMETO_DownloadSettingsCheckIDCanBeDeletedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This is a void operation with one string parameter; failure shows only as an exception
        ''' or as Error in the completed args.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/MIMETO_DownloadSettingsDelete", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Sub MIMETO_DownloadSettingsDelete(ByVal pBO As String)
            ' Here pBO is a String. The delete request carries it as one element, and nothing
            ' comes back but success or a fault.
            Me.Invoke("MIMETO_DownloadSettingsDelete", New Object() {pBO})
        End Sub

        Public Function BeginMIMETO_DownloadSettingsDelete(ByVal pBO As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MIMETO_DownloadSettingsDelete", New Object() {pBO}, callback, asyncState)
        End Function

        Public Sub EndMIMETO_DownloadSettingsDelete(ByVal asyncResult As System.IAsyncResult)
            ' The result array is ignored. This call exists to surface errors from the delete and
            ' to finish the request.
            Me.EndInvoke(asyncResult)
        End Sub

        Public Overloads Sub MIMETO_DownloadSettingsDeleteAsync(ByVal pBO As String)
            Me.MIMETO_DownloadSettingsDeleteAsync(pBO, Nothing)
        End Sub

        Public Overloads Sub MIMETO_DownloadSettingsDeleteAsync(ByVal pBO As String, ByVal userState As Object)
            If (Me.MIMETO_DownloadSettingsDeleteOperationCompleted Is Nothing) Then
                Me.MIMETO_DownloadSettingsDeleteOperationCompleted = AddressOf Me.OnMIMETO_DownloadSettingsDeleteOperationCompleted
            End If
            Me.InvokeAsync("MIMETO_DownloadSettingsDelete", New Object() {pBO}, Me.MIMETO_DownloadSettingsDeleteOperationCompleted, userState)
        End Sub

        Private Sub OnMIMETO_DownloadSettingsDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.MIMETO_DownloadSettingsDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args for this void operation are forwarded with Error, Cancelled and
                ' UserState only; there is no Results array to read.
                RaiseEvent MIMETO_DownloadSettingsDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This takes no parameters. The action URI is split across two lines and joined with no
        ''' gap.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/MIMETO_ClinicsAndDownloadSettingsGetAll"& _ 
            "UserView", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function MIMETO_ClinicsAndDownloadSettingsGetAllUserView() As String
            ' With no arguments, the request is just the wrapper element. The full reply string is
            ' returned however large it is.
            Dim results() As Object = Me.Invoke("MIMETO_ClinicsAndDownloadSettingsGetAllUserView", New Object(-1) {})
            Return CType(results(0),String)
        End Function

        Public Function BeginMIMETO_ClinicsAndDownloadSettingsGetAllUserView(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same empty array is sent. The callback learns of completion, but the string is
            ' read only through EndMIMETO_ClinicsAndDownloadSettingsGetAllUserView.
            Return Me.BeginInvoke("MIMETO_ClinicsAndDownloadSettingsGetAllUserView", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndMIMETO_ClinicsAndDownloadSettingsGetAllUserView(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub MIMETO_ClinicsAndDownloadSettingsGetAllUserViewAsync()
            Me.MIMETO_ClinicsAndDownloadSettingsGetAllUserViewAsync(Nothing)
        End Sub

        Public Overloads Sub MIMETO_ClinicsAndDownloadSettingsGetAllUserViewAsync(ByVal userState As Object)
            If (Me.MIMETO_ClinicsAndDownloadSettingsGetAllUserViewOperationCompleted Is Nothing) Then
                Me.MIMETO_ClinicsAndDownloadSettingsGetAllUserViewOperationCompleted = AddressOf Me.OnMIMETO_ClinicsAndDownloadSettingsGetAllUserViewOperationCompleted
            End If
            ' Every call sends the empty array, so two pending calls differ only by the userState
            ' each was started with.
            Me.InvokeAsync("MIMETO_ClinicsAndDownloadSettingsGetAllUserView", New Object(-1) {}, Me.MIMETO_ClinicsAndDownloadSettingsGetAllUserViewOperationCompleted, userState)
        End Sub

        Private Sub OnMIMETO_ClinicsAndDownloadSettingsGetAllUserViewOperationCompleted(ByVal arg As Object)
            If (Not (Me.MIMETO_ClinicsAndDownloadSettingsGetAllUserViewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MIMETO_ClinicsAndDownloadSettingsGetAllUserViewCompleted(Me, New MIMETO_ClinicsAndDownloadSettingsGetAllUserViewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This takes no parameters and returns the response string as received.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/MIMETO_ClinicDownloadSettingsGetAll", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function MIMETO_ClinicDownloadSettingsGetAll() As String
            ' Invoke blocks until the reply arrives. Element 0 is the only value read and is
            ' returned as received.
            Dim results() As Object = Me.Invoke("MIMETO_ClinicDownloadSettingsGetAll", New Object(-1) {})
            Return CType(results(0),String)
        End Function

        Public Function BeginMIMETO_ClinicDownloadSettingsGetAll(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MIMETO_ClinicDownloadSettingsGetAll", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndMIMETO_ClinicDownloadSettingsGetAll(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub MIMETO_ClinicDownloadSettingsGetAllAsync()
            Me.MIMETO_ClinicDownloadSettingsGetAllAsync(Nothing)
        End Sub

        Public Overloads Sub MIMETO_ClinicDownloadSettingsGetAllAsync(ByVal userState As Object)
            If (Me.MIMETO_ClinicDownloadSettingsGetAllOperationCompleted Is Nothing) Then
                Me.MIMETO_ClinicDownloadSettingsGetAllOperationCompleted = AddressOf Me.OnMIMETO_ClinicDownloadSettingsGetAllOperationCompleted
            End If
            ' The field test above is true only on the first call for this instance. Later calls
            ' reuse the stored delegate.
            Me.InvokeAsync("MIMETO_ClinicDownloadSettingsGetAll", New Object(-1) {}, Me.MIMETO_ClinicDownloadSettingsGetAllOperationCompleted, userState)
        End Sub

        Private Sub OnMIMETO_ClinicDownloadSettingsGetAllOperationCompleted(ByVal arg As Object)
            If (Not (Me.MIMETO_ClinicDownloadSettingsGetAllCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MIMETO_ClinicDownloadSettingsGetAllCompleted(Me, New MIMETO_ClinicDownloadSettingsGetAllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This is a void operation; the completed event carries no result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/MIMETO_ClinicDownloadSettingsUpdate", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Sub MIMETO_ClinicDownloadSettingsUpdate(ByVal pBO As String)
            ' pBO is sent as a single string element. The reply is not read, so only a fault
            ' reports a problem.
            Me.Invoke("MIMETO_ClinicDownloadSettingsUpdate", New Object() {pBO})
        End Sub

        Public Function BeginMIMETO_ClinicDownloadSettingsUpdate(ByVal pBO As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MIMETO_ClinicDownloadSettingsUpdate", New Object() {pBO}, callback, asyncState)
        End Function

        Public Sub EndMIMETO_ClinicDownloadSettingsUpdate(ByVal asyncResult As System.IAsyncResult)
            ' End rethrows here any fault raised by the update. It returns nothing on success.
            Me.EndInvoke(asyncResult)
        End Sub

        Public Overloads Sub MIMETO_ClinicDownloadSettingsUpdateAsync(ByVal pBO As String)
            Me.MIMETO_ClinicDownloadSettingsUpdateAsync(pBO, Nothing)
        End Sub

        Public Overloads Sub MIMETO_ClinicDownloadSettingsUpdateAsync(ByVal pBO As String, ByVal userState As Object)
            If (Me.MIMETO_ClinicDownloadSettingsUpdateOperationCompleted Is Nothing) Then
                Me.MIMETO_ClinicDownloadSettingsUpdateOperationCompleted = AddressOf Me.OnMIMETO_ClinicDownloadSettingsUpdateOperationCompleted
            End If
            Me.InvokeAsync("MIMETO_ClinicDownloadSettingsUpdate", New Object() {pBO}, Me.MIMETO_ClinicDownloadSettingsUpdateOperationCompleted, userState)
        End Sub

        Private Sub OnMIMETO_ClinicDownloadSettingsUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.MIMETO_ClinicDownloadSettingsUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers for this event get plain AsyncCompletedEventArgs, so they must check
                ' Error and Cancelled to know whether the update took effect.
                RaiseEvent MIMETO_ClinicDownloadSettingsUpdateCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The action URI is split inside "MIMETOClinicID". The two halves must join exactly for the
        ''' server to match the SoapAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/MIMETO_ClinicDownloadSettingsDeleteByMIME"& _ 
            "TOClinicID", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Sub MIMETO_ClinicDownloadSettingsDeleteByMIMETOClinicID(ByVal sMIMETOClinicID As String)
            ' sMIMETOClinicID becomes the single child element with that exact name. Renaming the
            ' parameter would change the element the server looks for.
            Me.Invoke("MIMETO_ClinicDownloadSettingsDeleteByMIMETOClinicID", New Object() {sMIMETOClinicID})
        End Sub

        Public Function BeginMIMETO_ClinicDownloadSettingsDeleteByMIMETOClinicID(ByVal sMIMETOClinicID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MIMETO_ClinicDownloadSettingsDeleteByMIMETOClinicID", New Object() {sMIMETOClinicID}, callback, asyncState)
        End Function

        Public Sub EndMIMETO_ClinicDownloadSettingsDeleteByMIMETOClinicID(ByVal asyncResult As System.IAsyncResult)
            ' If End is never called for a started delete, any fault from it stays unread.
            Me.EndInvoke(asyncResult)
        End Sub

        Public Overloads Sub MIMETO_ClinicDownloadSettingsDeleteByMIMETOClinicIDAsync(ByVal sMIMETOClinicID As String)
            Me.MIMETO_ClinicDownloadSettingsDeleteByMIMETOClinicIDAsync(sMIMETOClinicID, Nothing)
        End Sub

        Public Overloads Sub MIMETO_ClinicDownloadSettingsDeleteByMIMETOClinicIDAsync(ByVal sMIMETOClinicID As String, ByVal userState As Object)
            If (Me.MIMETO_ClinicDownloadSettingsDeleteByMIMETOClinicIDOperationCompleted Is Nothing) Then
                Me.MIMETO_ClinicDownloadSettingsDeleteByMIMETOClinicIDOperationCompleted = AddressOf Me.OnMIMETO_ClinicDownloadSettingsDeleteByMIMETOClinicIDOperationCompleted
            End If
            ' userState is the only link between this delete and its completion event, which
            ' carries no result.
            Me.InvokeAsync("MIMETO_ClinicDownloadSettingsDeleteByMIMETOClinicID", New Object() {sMIMETOClinicID}, Me.MIMETO_ClinicDownloadSettingsDeleteByMIMETOClinicIDOperationCompleted, userState)
        End Sub

        Private Sub OnMIMETO_ClinicDownloadSettingsDeleteByMIMETOClinicIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.MIMETO_ClinicDownloadSettingsDeleteByMIMETOClinicIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MIMETO_ClinicDownloadSettingsDeleteByMIMETOClinicIDCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The values go in the order sMACAddress, then nTopRecs. nTopRecs is sent as given, with
        ''' no range check on this side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/CheckoutGetLastByMACAddress", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function CheckoutGetLastByMACAddress(ByVal sMACAddress As String, ByVal nTopRecs As Integer) As String
            ' Example: (sMACAddress, 10) sends <nTopRecs>10</nTopRecs> after the address element.
            ' A count of 0 or a negative count is sent as given.
            Dim results() As Object = Me.Invoke("CheckoutGetLastByMACAddress", New Object() {sMACAddress, nTopRecs})
            Return CType(results(0),String)
        End Function

        Public Function BeginCheckoutGetLastByMACAddress(ByVal sMACAddress As String, ByVal nTopRecs As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form keeps the same order: index 0 holds the address, index 1 the boxed
            ' nTopRecs.
            Return Me.BeginInvoke("CheckoutGetLastByMACAddress", New Object() {sMACAddress, nTopRecs}, callback, asyncState)
        End Function

        Public Function EndCheckoutGetLastByMACAddress(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub CheckoutGetLastByMACAddressAsync(ByVal sMACAddress As String, ByVal nTopRecs As Integer)
            Me.CheckoutGetLastByMACAddressAsync(sMACAddress, nTopRecs, Nothing)
        End Sub

        Public Overloads Sub CheckoutGetLastByMACAddressAsync(ByVal sMACAddress As String, ByVal nTopRecs As Integer, ByVal userState As Object)
            If (Me.CheckoutGetLastByMACAddressOperationCompleted Is Nothing) Then
                Me.CheckoutGetLastByMACAddressOperationCompleted = AddressOf Me.OnCheckoutGetLastByMACAddressOperationCompleted
            End If
            ' userState is the only way to match a completion to the address it was started for,
            ' because the typed args carry only the reply.
            Me.InvokeAsync("CheckoutGetLastByMACAddress", New Object() {sMACAddress, nTopRecs}, Me.CheckoutGetLastByMACAddressOperationCompleted, userState)
        End Sub

        Private Sub OnCheckoutGetLastByMACAddressOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckoutGetLastByMACAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckoutGetLastByMACAddressCompleted(Me, New CheckoutGetLastByMACAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This has the same shape as CheckoutGetLastByMACAddress, with sMachineName in place of
        ''' the address.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/CheckoutGetLastByMachineName", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function CheckoutGetLastByMachineName(ByVal sMachineName As String, ByVal nTopRecs As Integer) As String
            ' Example: ("WS-01", 5) puts "WS-01" at index 0 and 5 at index 1. Reversing the array
            ' would put the count where the server expects the name.
            Dim results() As Object = Me.Invoke("CheckoutGetLastByMachineName", New Object() {sMachineName, nTopRecs})
            Return CType(results(0),String)
        End Function

        Public Function BeginCheckoutGetLastByMachineName(ByVal sMachineName As String, ByVal nTopRecs As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckoutGetLastByMachineName", New Object() {sMachineName, nTopRecs}, callback, asyncState)
        End Function

        Public Function EndCheckoutGetLastByMachineName(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub CheckoutGetLastByMachineNameAsync(ByVal sMachineName As String, ByVal nTopRecs As Integer)
            Me.CheckoutGetLastByMachineNameAsync(sMachineName, nTopRecs, Nothing)
        End Sub

        Public Overloads Sub CheckoutGetLastByMachineNameAsync(ByVal sMachineName As String, ByVal nTopRecs As Integer, ByVal userState As Object)
            If (Me.CheckoutGetLastByMachineNameOperationCompleted Is Nothing) Then
                Me.CheckoutGetLastByMachineNameOperationCompleted = AddressOf Me.OnCheckoutGetLastByMachineNameOperationCompleted
            End If
            ' The array order is repeated here and must match the synchronous and Begin forms,
            ' because each form builds its own array.
            Me.InvokeAsync("CheckoutGetLastByMachineName", New Object() {sMachineName, nTopRecs}, Me.CheckoutGetLastByMachineNameOperationCompleted, userState)
        End Sub

        Private Sub OnCheckoutGetLastByMachineNameOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckoutGetLastByMachineNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckoutGetLastByMachineNameCompleted(Me, New CheckoutGetLastByMachineNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' pDT is a DataTable, which is written into the request as XML. Serializing a DataTable
        ''' whose TableName is empty throws InvalidOperationException before anything is sent, so
        ''' callers must name the table.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/CheckoutMachineList", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function CheckoutMachineList(ByVal pDT As System.Data.DataTable) As String
            ' DataTable implements IXmlSerializable, so pDT is written with its schema and data
            ' rather than as plain fields. Element 0 of the reply is still read as a String.
            Dim results() As Object = Me.Invoke("CheckoutMachineList", New Object() {pDT})
            Return CType(results(0),String)
        End Function

        Public Function BeginCheckoutMachineList(ByVal pDT As System.Data.DataTable, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The DataTable goes into the array the same way as in the synchronous form, and the
            ' same TableName requirement applies before the request starts.
            Return Me.BeginInvoke("CheckoutMachineList", New Object() {pDT}, callback, asyncState)
        End Function

        Public Function EndCheckoutMachineList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub CheckoutMachineListAsync(ByVal pDT As System.Data.DataTable)
            Me.CheckoutMachineListAsync(pDT, Nothing)
        End Sub

        Public Overloads Sub CheckoutMachineListAsync(ByVal pDT As System.Data.DataTable, ByVal userState As Object)
            If (Me.CheckoutMachineListOperationCompleted Is Nothing) Then
                Me.CheckoutMachineListOperationCompleted = AddressOf Me.OnCheckoutMachineListOperationCompleted
            End If
            ' The table travels with this call and is serialized when the base class sends the
            ' request. The completion reports only the String result.
            Me.InvokeAsync("CheckoutMachineList", New Object() {pDT}, Me.CheckoutMachineListOperationCompleted, userState)
        End Sub

        Private Sub OnCheckoutMachineListOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckoutMachineListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckoutMachineListCompleted(Me, New CheckoutMachineListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' nCheckoutID is sent as given. A missing Integer result reads as 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/DataSyncForceCheckIn", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function DataSyncForceCheckIn(ByVal nCheckoutID As Integer) As Integer
            ' Example: nCheckoutID = 42 sends <nCheckoutID>42</nCheckoutID>, and a reply of 1
            ' returns 1. The Integer is passed up as received.
            Dim results() As Object = Me.Invoke("DataSyncForceCheckIn", New Object() {nCheckoutID})
            Return CType(results(0),Integer)
        End Function

        Public Function BeginDataSyncForceCheckIn(ByVal nCheckoutID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DataSyncForceCheckIn", New Object() {nCheckoutID}, callback, asyncState)
        End Function

        Public Function EndDataSyncForceCheckIn(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is unboxed to Integer here too. A fault is rethrown instead of producing a
            ' value.
            Return CType(results(0),Integer)
        End Function

        Public Overloads Sub DataSyncForceCheckInAsync(ByVal nCheckoutID As Integer)
            Me.DataSyncForceCheckInAsync(nCheckoutID, Nothing)
        End Sub

        Public Overloads Sub DataSyncForceCheckInAsync(ByVal nCheckoutID As Integer, ByVal userState As Object)
            If (Me.DataSyncForceCheckInOperationCompleted Is Nothing) Then
                Me.DataSyncForceCheckInOperationCompleted = AddressOf Me.OnDataSyncForceCheckInOperationCompleted
            End If
            ' The boxed nCheckoutID and userState are bound to this call. The Integer result comes
            ' back only inside the typed args' Results array.
            Me.InvokeAsync("DataSyncForceCheckIn", New Object() {nCheckoutID}, Me.DataSyncForceCheckInOperationCompleted, userState)
        End Sub

        Private Sub OnDataSyncForceCheckInOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataSyncForceCheckInCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DataSyncForceCheckInCompleted(Me, New DataSyncForceCheckInCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This takes no parameters and returns the response string as received.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/GetOverallMetrics", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetOverallMetrics() As String
            ' No arguments are sent. Element 0 of the reply is returned as the metrics string
            ' without parsing.
            Dim results() As Object = Me.Invoke("GetOverallMetrics", New Object(-1) {})
            Return CType(results(0),String)
        End Function

        Public Function BeginGetOverallMetrics(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOverallMetrics", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndGetOverallMetrics(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetOverallMetricsAsync()
            Me.GetOverallMetricsAsync(Nothing)
        End Sub

        Public Overloads Sub GetOverallMetricsAsync(ByVal userState As Object)
            If (Me.GetOverallMetricsOperationCompleted Is Nothing) Then
                Me.GetOverallMetricsOperationCompleted = AddressOf Me.OnGetOverallMetricsOperationCompleted
            End If
            ' Each call reuses the stored callback, so completions for several pending metric
            ' requests all pass through OnGetOverallMetricsOperationCompleted.
            Me.InvokeAsync("GetOverallMetrics", New Object(-1) {}, Me.GetOverallMetricsOperationCompleted, userState)
        End Sub

        Private Sub OnGetOverallMetricsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOverallMetricsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOverallMetricsCompleted(Me, New GetOverallMetricsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' pDT is a DataTable, so the same TableName requirement as CheckoutMachineList applies.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/rptMIMETO002", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function rptMIMETO002(ByVal pDT As System.Data.DataTable) As String
            ' pDT is written as a DataTable with its schema. The String in element 0 of the reply
            ' is returned untouched.
            Dim results() As Object = Me.Invoke("rptMIMETO002", New Object() {pDT})
            Return CType(results(0),String)
        End Function

        Public Function BeginrptMIMETO002(ByVal pDT As System.Data.DataTable, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("rptMIMETO002", New Object() {pDT}, callback, asyncState)
        End Function

        Public Function EndrptMIMETO002(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub rptMIMETO002Async(ByVal pDT As System.Data.DataTable)
            Me.rptMIMETO002Async(pDT, Nothing)
        End Sub

        Public Overloads Sub rptMIMETO002Async(ByVal pDT As System.Data.DataTable, ByVal userState As Object)
            If (Me.rptMIMETO002OperationCompleted Is Nothing) Then
                Me.rptMIMETO002OperationCompleted = AddressOf Me.OnrptMIMETO002OperationCompleted
            End If
            ' The DataTable goes into the array as the single element, and the report string comes
            ' back in the typed args.
            Me.InvokeAsync("rptMIMETO002", New Object() {pDT}, Me.rptMIMETO002OperationCompleted, userState)
        End Sub

        Private Sub OnrptMIMETO002OperationCompleted(ByVal arg As Object)
            If (Not (Me.rptMIMETO002CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent rptMIMETO002Completed(Me, New rptMIMETO002CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This has the same shape as rptMIMETO002, including the DataTable parameter and the need for
        ''' a TableName.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/rptMIMETO003", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function rptMIMETO003(ByVal pDT As System.Data.DataTable) As String
            ' This is written like rptMIMETO002, with its own name string and SoapAction, so the
            ' server routes it to a different method.
            Dim results() As Object = Me.Invoke("rptMIMETO003", New Object() {pDT})
            Return CType(results(0),String)
        End Function

        Public Function BeginrptMIMETO003(ByVal pDT As System.Data.DataTable, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("rptMIMETO003", New Object() {pDT}, callback, asyncState)
        End Function

        Public Function EndrptMIMETO003(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub rptMIMETO003Async(ByVal pDT As System.Data.DataTable)
            Me.rptMIMETO003Async(pDT, Nothing)
        End Sub

        Public Overloads Sub rptMIMETO003Async(ByVal pDT As System.Data.DataTable, ByVal userState As Object)
            If (Me.rptMIMETO003OperationCompleted Is Nothing) Then
                Me.rptMIMETO003OperationCompleted = AddressOf Me.OnrptMIMETO003OperationCompleted
            End If
            ' The Async form pairs the same one-element array with this operation's own callback
            ' field. A completion for rptMIMETO003 never raises rptMIMETO002Completed.
            Me.InvokeAsync("rptMIMETO003", New Object() {pDT}, Me.rptMIMETO003OperationCompleted, userState)
        End Sub

        Private Sub OnrptMIMETO003OperationCompleted(ByVal arg As Object)
            If (Not (Me.rptMIMETO003CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent rptMIMETO003Completed(Me, New rptMIMETO003CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' pDTParms is a DataTable and needs a TableName to serialize. The string result is
        ''' returned as received.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/MIMETO_MachineRegistrationGet", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function MIMETO_MachineRegistrationGet(ByVal pDTParms As System.Data.DataTable) As String
            ' pDTParms becomes the single pDTParms element in the wrapper. Element 0 of the reply
            ' is returned as a String.
            Dim results() As Object = Me.Invoke("MIMETO_MachineRegistrationGet", New Object() {pDTParms})
            Return CType(results(0),String)
        End Function

        Public Function BeginMIMETO_MachineRegistrationGet(ByVal pDTParms As System.Data.DataTable, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MIMETO_MachineRegistrationGet", New Object() {pDTParms}, callback, asyncState)
        End Function

        Public Function EndMIMETO_MachineRegistrationGet(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub MIMETO_MachineRegistrationGetAsync(ByVal pDTParms As System.Data.DataTable)
            Me.MIMETO_MachineRegistrationGetAsync(pDTParms, Nothing)
        End Sub

        Public Overloads Sub MIMETO_MachineRegistrationGetAsync(ByVal pDTParms As System.Data.DataTable, ByVal userState As Object)
            If (Me.MIMETO_MachineRegistrationGetOperationCompleted Is Nothing) Then
                Me.MIMETO_MachineRegistrationGetOperationCompleted = AddressOf Me.OnMIMETO_MachineRegistrationGetOperationCompleted
            End If
            ' The table and userState are bound to this call. The handler reads the String from
            ' the Results array in the typed args.
            Me.InvokeAsync("MIMETO_MachineRegistrationGet", New Object() {pDTParms}, Me.MIMETO_MachineRegistrationGetOperationCompleted, userState)
        End Sub

        Private Sub OnMIMETO_MachineRegistrationGetOperationCompleted(ByVal arg As Object)
            If (Not (Me.MIMETO_MachineRegistrationGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MIMETO_MachineRegistrationGetCompleted(Me, New MIMETO_MachineRegistrationGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This takes a DataTable with the same TableName requirement and returns an Integer.
        ''' CType(Nothing, Integer) gives 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/MIMETO_MachineRegistrationSetApproved", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function MIMETO_MachineRegistrationSetApproved(ByVal pDTParms As System.Data.DataTable) As Integer
            ' Example: a reply of 1 returns 1. A fault is thrown as an exception and never returns
            ' a value.
            Dim results() As Object = Me.Invoke("MIMETO_MachineRegistrationSetApproved", New Object() {pDTParms})
            Return CType(results(0),Integer)
        End Function

        Public Function BeginMIMETO_MachineRegistrationSetApproved(ByVal pDTParms As System.Data.DataTable, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MIMETO_MachineRegistrationSetApproved", New Object() {pDTParms}, callback, asyncState)
        End Function

        Public Function EndMIMETO_MachineRegistrationSetApproved(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function

        Public Overloads Sub MIMETO_MachineRegistrationSetApprovedAsync(ByVal pDTParms As System.Data.DataTable)
            Me.MIMETO_MachineRegistrationSetApprovedAsync(pDTParms, Nothing)
        End Sub

        Public Overloads Sub MIMETO_MachineRegistrationSetApprovedAsync(ByVal pDTParms As System.Data.DataTable, ByVal userState As Object)
            If (Me.MIMETO_MachineRegistrationSetApprovedOperationCompleted Is Nothing) Then
                Me.MIMETO_MachineRegistrationSetApprovedOperationCompleted = AddressOf Me.OnMIMETO_MachineRegistrationSetApprovedOperationCompleted
            End If
            ' The Integer result for this call reaches handlers only through the Results array in
            ' MIMETO_MachineRegistrationSetApprovedCompletedEventArgs.
            Me.InvokeAsync("MIMETO_MachineRegistrationSetApproved", New Object() {pDTParms}, Me.MIMETO_MachineRegistrationSetApprovedOperationCompleted, userState)
        End Sub

        Private Sub OnMIMETO_MachineRegistrationSetApprovedOperationCompleted(ByVal arg As Object)
            If (Not (Me.MIMETO_MachineRegistrationSetApprovedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MIMETO_MachineRegistrationSetApprovedCompleted(Me, New MIMETO_MachineRegistrationSetApprovedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' XML element names are case-sensitive, so the parameter name AgencyId, which becomes the
        ''' element name, must keep this casing to match the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/DataSyncServicesMIMETO/GetAllDSHistory", RequestNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", ResponseNamespace:="http://Localhost/Wic.Services/DataSyncServicesMIMETO", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetAllDSHistory(ByVal AgencyId As String) As String
            ' The single value in the array goes to the AgencyId element.
            Dim results() As Object = Me.Invoke("GetAllDSHistory", New Object() {AgencyId})
            ' Element 0 is the only reply value and is returned as received; AgencyId is not ByRef
            ' and does not come back.
            Return CType(results(0),String)
        End Function

        Public Function BeginGetAllDSHistory(ByVal AgencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form sends the same AgencyId element. The history string is read by
            ' EndGetAllDSHistory.
            Return Me.BeginInvoke("GetAllDSHistory", New Object() {AgencyId}, callback, asyncState)
        End Function

        Public Function EndGetAllDSHistory(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetAllDSHistoryAsync(ByVal AgencyId As String)
            Me.GetAllDSHistoryAsync(AgencyId, Nothing)
        End Sub

        Public Overloads Sub GetAllDSHistoryAsync(ByVal AgencyId As String, ByVal userState As Object)
            If (Me.GetAllDSHistoryOperationCompleted Is Nothing) Then
                Me.GetAllDSHistoryOperationCompleted = AddressOf Me.OnGetAllDSHistoryOperationCompleted
            End If
            ' userState lets a handler tell which agency's history a completion holds, because the
            ' result string alone may not show it.
            Me.InvokeAsync("GetAllDSHistory", New Object() {AgencyId}, Me.GetAllDSHistoryOperationCompleted, userState)
        End Sub

        Private Sub OnGetAllDSHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllDSHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllDSHistoryCompleted(Me, New GetAllDSHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This only forwards to the base class. It cancels the pending XAsync call that was
        ''' started with this userState, and that call's XCompleted event still fires with Cancelled
        ''' set to True. Synchronous calls and Begin/End calls are not affected.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' The base CancelAsync is Protected, so this public Shadows method is what lets code
            ' outside the class cancel a call. Passing a userState that matches no pending call
            ' has nothing to cancel.
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' This returns True only for an absolute URL whose host is localhost and whose port is
        ''' 1024 or above. The constructor and the Url setter use it to decide whether default
        ''' credentials belong to the address.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and empty input return False here, so the Uri constructor below never sees
            ' them.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed address. Both the
            ' constructor and the Url setter reach this line, so Url must be an absolute address.
            ' The guard above returns False for Nothing and String.Empty before any parsing.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

End Namespace
