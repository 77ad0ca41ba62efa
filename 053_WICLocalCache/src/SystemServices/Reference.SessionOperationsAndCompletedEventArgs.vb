' Wraps several operations of a remote SOAP service so each can be called three ways: blocking
' through Invoke, through a Begin/End pair around an IAsyncResult, or event-based through an
' ...Async method whose outcome arrives as a matching ...Completed event. On the event-based path,
' the ...Async method creates and caches a callback delegate once, then hands the arguments and
' userState to InvokeAsync. The On...OperationCompleted handler then unpacks the
' InvokeCompletedEventArgs into typed event args, but only when a handler is subscribed. Every
' argument array is matched by position to the operation's parameters, and every result is read
' from slot 0 of the returned object array. The event-args classes further down share one shape:
' they keep the raw results array and expose slot 0 through a Result property that first throws if
' the call failed or was cancelled.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SystemServices
    
    Partial Public Class SystemService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event SaveAddressCrossRefRecordCompleted As SaveAddressCrossRefRecordCompletedEventHandler
        
        '''<remarks/>
        Public Event LogoffUsersCompleted As LogoffUsersCompletedEventHandler
        
        '''<remarks/>
        Public Event GetUpdateManifestCompleted As GetUpdateManifestCompletedEventHandler
        
        '''<remarks/>
        Public Event GetMaxRequestLengthCompleted As GetMaxRequestLengthCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDatabaseVersionTableCompleted As GetDatabaseVersionTableCompletedEventHandler
        
        '''<remarks/>
        Public Event IsClinicOnlineCompleted As IsClinicOnlineCompletedEventHandler
        
        '''<remarks/>
        Public Overloads Sub SaveAddressCrossRefRecordAsync(ByVal AddressCrossRefID As Integer, ByVal TableName As String, ByVal TableKey As String, ByVal AddressID As Integer, ByVal AddressType As String, ByVal Active As String, ByVal userState As Object)
            ' The callback delegate is built only on the first call and stored in the field, so
            ' later calls reuse the same SendOrPostCallback instead of creating a new one each
            ' time.
            If (Me.SaveAddressCrossRefRecordOperationCompleted Is Nothing) Then
                Me.SaveAddressCrossRefRecordOperationCompleted = AddressOf Me.OnSaveAddressCrossRefRecordOperationCompleted
            End If
            ' The six values must stay in the order AddressCrossRefID, TableName, TableKey,
            ' AddressID, AddressType, Active, because they are bound to the operation's parameters
            ' by position. Swapping two strings such as TableName and TableKey would send each to
            ' the other's field without any error. userState is carried untouched to the
            ' completion handler and is the key CancelAsync uses to find this call.
            Me.InvokeAsync("SaveAddressCrossRefRecord", New Object() {AddressCrossRefID, TableName, TableKey, AddressID, AddressType, Active}, Me.SaveAddressCrossRefRecordOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once the asynchronous call ends, whether it succeeded, failed or was cancelled; arg
        ''' is the InvokeCompletedEventArgs the base class passes to the callback.
        ''' </summary>
        Private Sub OnSaveAddressCrossRefRecordOperationCompleted(ByVal arg As Object)
            ' VB backs each event with a hidden field named after the event plus "Event". When
            ' that field is Nothing, no handler is attached, so the outcome is discarded without
            ' building any event args.
            If (Not (Me.SaveAddressCrossRefRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged, so a
                ' handler sees exactly what the base class collected, including an exception from
                ' a failed request.
                RaiseEvent SaveAddressCrossRefRecordCompleted(Me, New SaveAddressCrossRefRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/LogoffUsers", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function LogoffUsers(ByVal agencyid As String, ByVal servicesiteid As String, ByVal currentuser As String) As String
            ' Blocks until the reply arrives. Invoke finds the operation's SOAP settings by the
            ' method-name string, so that string must keep matching this function's name. A SOAP
            ' fault or a transport failure is thrown here as an exception rather than returned.
            Dim results() As Object = Me.Invoke("LogoffUsers", New Object() {agencyid, servicesiteid, currentuser})
            ' The operation's return value is in slot 0 of the results array; CType passes a
            ' Nothing reply through as Nothing instead of failing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLogoffUsers(ByVal agencyid As String, ByVal servicesiteid As String, ByVal currentuser As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The callback is invoked once the reply is
            ' in, and asyncState is handed back through the IAsyncResult's AsyncState.
            Return Me.BeginInvoke("LogoffUsers", New Object() {agencyid, servicesiteid, currentuser}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLogoffUsers(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke needs the IAsyncResult that BeginLogoffUsers returned. It waits if the
            ' request is still running, and any failure of the request is thrown from here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reading the same slot as the blocking call keeps both paths returning the same value
            ' for the same reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LogoffUsersAsync(ByVal agencyid As String, ByVal servicesiteid As String, ByVal currentuser As String)
            ' Passes Nothing as userState, so the completion handler receives no caller state to
            ' tell this call apart from others.
            Me.LogoffUsersAsync(agencyid, servicesiteid, currentuser, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LogoffUsersAsync(ByVal agencyid As String, ByVal servicesiteid As String, ByVal currentuser As String, ByVal userState As Object)
            ' Same lazy, one-time creation of the completion delegate as the other ...Async
            ' methods; the field is reused for every LogoffUsers call made through this proxy.
            If (Me.LogoffUsersOperationCompleted Is Nothing) Then
                Me.LogoffUsersOperationCompleted = AddressOf Me.OnLogoffUsersOperationCompleted
            End If
            ' The three strings go in the order agencyid, servicesiteid, currentuser. The method
            ' returns at once, and the outcome is available only through the LogoffUsersCompleted
            ' event.
            Me.InvokeAsync("LogoffUsers", New Object() {agencyid, servicesiteid, currentuser}, Me.LogoffUsersOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Translates the base class's completion callback into the typed LogoffUsersCompleted
        ''' event.
        ''' </summary>
        Private Sub OnLogoffUsersOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the reply is simply dropped; nothing else in this class
            ' keeps it.
            If (Not (Me.LogoffUsersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LogoffUsersCompleted(Me, New LogoffUsersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetUpdateManifest", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetUpdateManifest() As String
            ' The operation has no parameters, so it gets an array declared with upper bound -1,
            ' which in VB means zero elements.
            Dim results() As Object = Me.Invoke("GetUpdateManifest", New Object(-1) {})
            ' The manifest arrives as a String; any structure inside it must be parsed by the
            ' caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetUpdateManifest(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of the parameterless call; only the callback and asyncState are
            ' supplied.
            Return Me.BeginInvoke("GetUpdateManifest", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetUpdateManifest(ByVal asyncResult As System.IAsyncResult) As String
            ' Call this exactly once per BeginGetUpdateManifest result; a failed request is thrown
            ' here rather than returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUpdateManifestAsync()
            ' Shortcut overload that forwards Nothing as the userState.
            Me.GetUpdateManifestAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUpdateManifestAsync(ByVal userState As Object)
            ' The completion delegate is cached on first use, so repeated GetUpdateManifestAsync
            ' calls share one handler.
            If (Me.GetUpdateManifestOperationCompleted Is Nothing) Then
                Me.GetUpdateManifestOperationCompleted = AddressOf Me.OnGetUpdateManifestOperationCompleted
            End If
            ' The empty argument array matches the operation's empty parameter list. Supplying any
            ' element would not match the operation.
            Me.InvokeAsync("GetUpdateManifest", New Object(-1) {}, Me.GetUpdateManifestOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetUpdateManifestAsync; it runs after InvokeAsync has finished or
        ''' been cancelled.
        ''' </summary>
        Private Sub OnGetUpdateManifestOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUpdateManifestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args are built fresh for each completion, so one call's result never
                ' leaks into another's handler.
                RaiseEvent GetUpdateManifestCompleted(Me, New GetUpdateManifestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetMaxRequestLength", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMaxRequestLength() As String
            ' The reply comes back typed as String even though it names a length, so a caller
            ' needing a number must parse it; for example, Integer.Parse throws on non-digit text.
            Dim results() As Object = Me.Invoke("GetMaxRequestLength", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMaxRequestLength(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin half of the non-blocking form; it must be paired with EndGetMaxRequestLength
            ' on the returned IAsyncResult.
            Return Me.BeginInvoke("GetMaxRequestLength", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMaxRequestLength(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the request if needed, then returns the same String slot as the blocking
            ' call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMaxRequestLengthAsync()
            ' Forwards to the overload with a Nothing userState.
            Me.GetMaxRequestLengthAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMaxRequestLengthAsync(ByVal userState As Object)
            ' The same once-only delegate setup as the other ...Async methods, kept per proxy
            ' instance.
            If (Me.GetMaxRequestLengthOperationCompleted Is Nothing) Then
                Me.GetMaxRequestLengthOperationCompleted = AddressOf Me.OnGetMaxRequestLengthOperationCompleted
            End If
            ' No arguments are sent. userState is the only per-call data that comes back to the
            ' completion handler.
            Me.InvokeAsync("GetMaxRequestLength", New Object(-1) {}, Me.GetMaxRequestLengthOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetMaxRequestLengthCompleted only when someone listens.
        ''' </summary>
        Private Sub OnGetMaxRequestLengthOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMaxRequestLengthCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded as given, so the handler must check them
                ' before trusting the result.
                RaiseEvent GetMaxRequestLengthCompleted(Me, New GetMaxRequestLengthCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetDatabaseVersionTable", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetDatabaseVersionTable(ByVal Version As String) As System.Data.DataSet
            ' Version is the only argument. The reply is deserialized into a System.Data.DataSet
            ' rather than a String, unlike the other operations in this class.
            Dim results() As Object = Me.Invoke("GetDatabaseVersionTable", New Object() {Version})
            ' A reply that is not a DataSet makes CType throw an InvalidCastException; a Nothing
            ' reply comes back as Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetDatabaseVersionTable(ByVal Version As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Version is packed into a one-element array for the non-blocking start.
            Return Me.BeginInvoke("GetDatabaseVersionTable", New Object() {Version}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetDatabaseVersionTable(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Returns the DataSet from slot 0 once the request completes; a request failure is
            ' thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDatabaseVersionTableAsync(ByVal Version As String)
            ' Overload that supplies no caller state.
            Me.GetDatabaseVersionTableAsync(Version, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDatabaseVersionTableAsync(ByVal Version As String, ByVal userState As Object)
            ' The completion delegate is stored on the first call and reused afterwards.
            If (Me.GetDatabaseVersionTableOperationCompleted Is Nothing) Then
                Me.GetDatabaseVersionTableOperationCompleted = AddressOf Me.OnGetDatabaseVersionTableOperationCompleted
            End If
            ' Version travels alone in the argument array, and userState rides alongside it for
            ' the completion handler and CancelAsync.
            Me.InvokeAsync("GetDatabaseVersionTable", New Object() {Version}, Me.GetDatabaseVersionTableOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unpacks the completion of GetDatabaseVersionTableAsync for the typed event.
        ''' </summary>
        Private Sub OnGetDatabaseVersionTableOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDatabaseVersionTableCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array that holds the DataSet is handed over as-is to the new event
                ' args.
                RaiseEvent GetDatabaseVersionTableCompleted(Me, New GetDatabaseVersionTableCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/IsClinicOnline", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function IsClinicOnline(ByVal AgencyID As String, ByVal ServiceSiteID As String) As String
            ' AgencyID and ServiceSiteID are sent in that order. The answer is a String, not a
            ' Boolean, so callers must interpret its text themselves.
            Dim results() As Object = Me.Invoke("IsClinicOnline", New Object() {AgencyID, ServiceSiteID})
            ' Slot 0 holds the service's answer; a Nothing answer stays Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginIsClinicOnline(ByVal AgencyID As String, ByVal ServiceSiteID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the online check without blocking the caller.
            Return Me.BeginInvoke("IsClinicOnline", New Object() {AgencyID, ServiceSiteID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsClinicOnline(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the check started by BeginIsClinicOnline; the IAsyncResult must come from
            ' that call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsClinicOnlineAsync(ByVal AgencyID As String, ByVal ServiceSiteID As String)
            ' Forwards with Nothing as userState.
            Me.IsClinicOnlineAsync(AgencyID, ServiceSiteID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IsClinicOnlineAsync(ByVal AgencyID As String, ByVal ServiceSiteID As String, ByVal userState As Object)
            ' The delegate is cached so that every IsClinicOnlineAsync call shares one completion
            ' handler.
            If (Me.IsClinicOnlineOperationCompleted Is Nothing) Then
                Me.IsClinicOnlineOperationCompleted = AddressOf Me.OnIsClinicOnlineOperationCompleted
            End If
            ' The two IDs keep the same positional order as the blocking IsClinicOnline call.
            Me.InvokeAsync("IsClinicOnline", New Object() {AgencyID, ServiceSiteID}, Me.IsClinicOnlineOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for IsClinicOnlineAsync.
        ''' </summary>
        Private Sub OnIsClinicOnlineOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsClinicOnlineCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler gets the raw outcome; whether the answer means online is left to the
                ' subscriber.
                RaiseEvent IsClinicOnlineCompleted(Me, New IsClinicOnlineCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Shadows hides the base method rather than overriding it, but only forwards the call.
            ' The base class cancels the pending InvokeAsync call registered under this userState,
            ' and that call's completion handler then runs with Cancelled set to True.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only when url names host localhost, in any letter case, on port 1024 or
        ''' higher. A localhost URL with explicit port 8080 gives True. One with no port gets the
        ''' http default of 80 from System.Uri and gives False. A numeric loopback address fails the
        ''' host-name test and gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and the empty string are turned away before System.Uri is built, because the
            ' Uri constructor throws on both.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed url makes this constructor throw UriFormatException, and
            ' this method does not catch it.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both tests must pass. Port 1023 on localhost, or port 8080 on any other host, falls
            ' through to False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetClinicStaffMembersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Keeps the results array exactly as the completed call produced it. Arrays are
        ''' references, so this shares rather than copies it, and slot 0 holds the return value that
        ''' Result reads.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to this assembly. The base constructor stores exception,
        ''' cancelled and userState, which then surface as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when
                ' the call failed, or an InvalidOperationException when it was cancelled. Result
                ' therefore never hands back data from an unsuccessful call.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 is cast to String; a Nothing reply yields Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetUserProfileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results of the completed call; only slot 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only code in this assembly can build these args; the error, cancel flag and caller state
        ''' are kept by the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A handler that reads Result without checking Error first will get the failure
                ' thrown at this point instead of a value.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveOutreachAgencyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stores the results array by reference for the later Result read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Hands exception, cancelled and userState to AsyncCompletedEventArgs, then keeps the
        ''' results.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The check runs on every read of Result, not once, so each read of a failed call
                ' throws again.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeleteOutreachAgencyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of the completed call, held unchanged until Result is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same construction as the other args classes here: the base class gets the status, and
        ''' this class gets the data.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Error takes precedence over cancellation: if both are set, the wrapped error is
                ' what gets thrown.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetOutreachAgenciesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply; the outreach agency data is expected as a String in slot 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only inside this assembly from the values of a finished asynchronous call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Guards Result so that a cancelled call throws instead of returning a stale or
                ' empty slot.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLocalRefDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Keeps the raw results; nothing here validates their length or type until Result is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the status in the base class and the results array in the field.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' After this guard passes, the call neither failed nor was cancelled, so slot 0
                ' holds the reply.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLocalRefDataTableCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The reply array for the local reference-data table call, shared by reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor; callers outside the assembly only receive these args through events.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws for failed or cancelled calls before any cast is attempted.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetSprocDataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of the stored-procedure data call; the DataSet-like content is typed here as
        ''' String.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Passes status to the base class and keeps the results for Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A failure recorded in Error is rethrown wrapped, so the original exception is
                ' found in InnerException.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTablesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results of the tables call, with the answer in slot 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the results array; Error, Cancelled and UserState come from the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The same guard is used by every args class in this file, so all Result
                ' properties behave alike on errors.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTableFieldsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The reply for the table-fields call, stored without conversion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Construction only records values; no reply data is checked at this point.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' When a cancelled call is read, this throws InvalidOperationException rather than
                ' returning Nothing.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetReportDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of the report-data call; slot 0 is the report content as a String.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the status through the base constructor and the data in the field.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Reading Result is the point where a failed report request finally surfaces as an
                ' exception.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetReportDefinitionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the report-definition reply as returned.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor that records status and results for a single completion.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws before the cast, so the cast below only ever sees a successful reply.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetOnlyZipCodesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of the zip-code-only call, with the answer in slot 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Records the completion status in the base class and keeps the results array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Guards against reading the reply of a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAllCountyCityByZipCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array for the county and city lookup by zip.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built once per completion; the results reference is not copied.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A handler can avoid this throw by checking Error and Cancelled before reading
                ' Result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetReferenceDictionaryItemsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reference-dictionary items reply.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same two-part construction: status goes to the base class, data to the field.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Error is wrapped and rethrown here; cancellation raises
                ' InvalidOperationException instead.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetReferenceDictionaryCategoriesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array for the reference-dictionary categories call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Records status and keeps the raw results for later reading.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Every read repeats this check, so a failed result throws every time it is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAgencyInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the agency-info reply, read from slot 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor that takes status and data from the completed call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Ensures that only a successful call yields agency info.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveCountyCityByZipCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of the save call for county and city by zip; slot 0 carries the service's String
        ''' reply.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Records the outcome of the save in the base class and keeps the reply.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A save that failed on the service side throws here, wrapped in
                ' TargetInvocationException.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveReferenceDictionaryItemCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply of the single-item save, kept by reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same construction as the neighbouring args classes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Blocks access to the reply when the save failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveReferenceDictionaryItemsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply of the multi-item save, with the answer in slot 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Records status through the base class and stores the results array unchanged.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws for a failed or cancelled save before the reply is cast to String.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
