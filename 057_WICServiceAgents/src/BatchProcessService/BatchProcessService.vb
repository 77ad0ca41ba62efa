' Client for the remote BatchProcessService web service. It inherits SoapHttpClientProtocol and
' exposes each of the 30 remote operations in three ways: a blocking call, a Begin/End pair, and
' an event-based Async call whose outcome arrives through a matching Completed event. Every path
' passes the operation's name string and an object array of its arguments, in parameter order, to
' the base class's Invoke, BeginInvoke/EndInvoke or InvokeAsync, and reads any return value from
' element 0 of the reply array. For the Async path, a per-operation SendOrPostCallback field is
' filled on first use and routes completion into a private handler, which raises the public event
' only when a handler is attached. The shadowing Url and UseDefaultCredentials properties share
' one flag, so default credentials that were switched on automatically for a local endpoint are
' switched off again when the URL moves to a non-local host, unless the caller set them on
' purpose.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace BatchProcessService
    
    ''' <summary>
    ''' The base SoapHttpClientProtocol does the HTTP transport and XML serialization. The binding
    ''' attribute names the SOAP binding that every SoapDocumentMethodAttribute below belongs to.
    ''' DebuggerStepThrough makes the debugger step over these bodies, so stopping inside them needs
    ''' an explicit breakpoint.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BatchProcessServiceSoap", [Namespace]:="http://tempuri.org/WIC.Services/BatchProcessService")>  _
    Public Class BatchProcessService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Cached delegate handed to InvokeAsync for BankFileProcess. It stays Nothing until the
        ''' first BankFileProcessAsync call and is then reused. Every OperationCompleted field below
        ''' follows the same pattern, one field per remote operation.
        ''' </summary>
        Private BankFileProcessOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GetSiteList, filled lazily by GetSiteListAsync.
        ''' </summary>
        Private GetSiteListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GetCurrentlyExecuting; it stays Nothing if only the blocking or
        ''' Begin/End paths are used.
        ''' </summary>
        Private GetCurrentlyExecutingOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at a handler that raises a plain AsyncCompletedEventArgs, because
        ''' DeleteCurrentlyExecutingInfo returns nothing.
        ''' </summary>
        Private DeleteCurrentlyExecutingInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Like the field above, this one serves an operation with no return value, so its handler
        ''' passes no Results array to the event.
        ''' </summary>
        Private DeleteScheduledJobStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for the only operation in this class whose result is a Date rather
        ''' than a String.
        ''' </summary>
        Private GetLastBackupDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBatchTransactionDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEBTEODLogDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetQUALATIAReturnFileServiceDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRedemptionDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetWICActivityDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVendorActivityDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetExpiredBenefitsDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetNxtSeqNumOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResetSequenceNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveEBTConnectionInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEBTConnectionInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PurgeEBTReturnFileServiceLogOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RecoverBatchFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBatchProcessLogMessagesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PurgeBatchProcessLogMessagesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBatchProcessStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBankReconciliationStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveBankReconciliationTotalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private HasProcessScheduledOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveBatchProcessLogMessageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCurrentDBDateTimeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsAnyConflictFoundOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveMonthEndRestartOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveScheduledJobControlOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the credential choice is fixed, either by any assignment through the shadowing
        ''' UseDefaultCredentials property or by the constructor for a non-local URL. While it is
        ''' False, the Url setter may turn UseDefaultCredentials off when the endpoint leaves a
        ''' local address. After construction nothing sets it back to False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first, so the base protocol is fully set up before the Url
            ' assignment below goes through the shadowing setter.
            MyBase.New
            ' Assigned through the shadowing Url property, not MyBase.Url, so the credential check
            ' in its setter also runs for this first value.
            Me.Url = "http://localhost/Wic.Services/BatchProcessService.asmx"
            ' The default URL has no explicit port, so System.Uri reports the HTTP default of 80.
            ' Since 80 is below 1024, IsLocalFileSystemWebService returns False and the Else
            ' branch runs, even though the host is localhost.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Goes through the shadowing UseDefaultCredentials setter, which also sets the
                ' explicit flag to True as a side effect.
                Me.UseDefaultCredentials = true
                ' Must come after the line above: it undoes the True the setter just wrote,
                ' marking the credentials as chosen automatically so a later move to a non-local
                ' URL can turn them off.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other starting URL the credential choice counts as settled. The flag
                ' never returns to False, so the Url setter's reset can never fire for this
                ' instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than overrides the base Url. The credential logic therefore runs only
        ''' when the property is reached through a variable typed as this class; code holding a
        ''' SoapHttpClientProtocol reference sets the base Url directly and bypasses it.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three tests must hold: the current endpoint is local, default credentials
                ' were turned on automatically, and the new value is not local. Moving from
                ' localhost port 8080 to a remote host clears UseDefaultCredentials; moving from
                ' port 8080 to port 9090 on localhost keeps it. AndAlso short-circuits, so the new
                ' value is parsed by System.Uri only when the first two tests pass, and a
                ' malformed value then throws before anything is assigned.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase.UseDefaultCredentials directly so the explicit flag stays
                    ' False; going through the shadowing setter would mark the choice as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Assigned after the check, because the check needs the old URL still held in
                ' MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any explicit assignment, True or False, is recorded
        ''' and stops the Url setter from changing it later.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Set even when the value does not change, so re-assigning the current value still
                ' locks the choice against automatic resets.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event BankFileProcessCompleted As BankFileProcessCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSiteListCompleted As GetSiteListCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCurrentlyExecutingCompleted As GetCurrentlyExecutingCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteCurrentlyExecutingInfoCompleted As DeleteCurrentlyExecutingInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteScheduledJobStatusCompleted As DeleteScheduledJobStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event GetLastBackupDateCompleted As GetLastBackupDateCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnGetBatchTransactionDataOperationCompleted, which InvokeAsync calls through
        ''' the SynchronizationContext that was current when GetBatchTransactionDataAsync ran. In a
        ''' Windows Forms app, handlers therefore run on the UI thread.
        ''' </summary>
        Public Event GetBatchTransactionDataCompleted As GetBatchTransactionDataCompletedEventHandler
        
        ''' <summary>
        ''' Only the GetEBTEODLogDataAsync overloads lead to this event; the blocking call and the
        ''' Begin/End pair never raise it.
        ''' </summary>
        Public Event GetEBTEODLogDataCompleted As GetEBTEODLogDataCompletedEventHandler

        ''' <summary>
        ''' Handlers attached after the reply has arrived miss it, because the private handler
        ''' checks for subscribers only at completion time.
        ''' </summary>
        Public Event GetQUALATIAReturnFileServiceDataCompleted As GetQUALATIAReturnFileServiceDataCompletedEventHandler

        ''' <summary>
        ''' Raised once per GetRedemptionDataAsync call, whether the call succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Public Event GetRedemptionDataCompleted As GetRedemptionDataCompletedEventHandler

        ''' <summary>
        ''' A failed GetWICActivityDataAsync call surfaces here as the Error value of the event
        ''' arguments rather than as a thrown exception.
        ''' </summary>
        Public Event GetWICActivityDataCompleted As GetWICActivityDataCompletedEventHandler
        
        ''' <summary>
        ''' Shares one handler method across all pending GetVendorActivityDataAsync calls; UserState
        ''' is how a handler tells them apart.
        ''' </summary>
        Public Event GetVendorActivityDataCompleted As GetVendorActivityDataCompletedEventHandler
        
        ''' <summary>
        ''' With no handler attached, the result of GetExpiredBenefitsDataAsync, including any
        ''' error, is discarded silently.
        ''' </summary>
        Public Event GetExpiredBenefitsDataCompleted As GetExpiredBenefitsDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetNxtSeqNumCompleted As GetNxtSeqNumCompletedEventHandler
        
        '''<remarks/>
        Public Event ResetSequenceNumberCompleted As ResetSequenceNumberCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveEBTConnectionInfoCompleted As SaveEBTConnectionInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event GetEBTConnectionInfoCompleted As GetEBTConnectionInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event PurgeEBTReturnFileServiceLogCompleted As PurgeEBTReturnFileServiceLogCompletedEventHandler
        
        '''<remarks/>
        Public Event RecoverBatchFileCompleted As RecoverBatchFileCompletedEventHandler
        
        '''<remarks/>
        Public Event GetBatchProcessLogMessagesCompleted As GetBatchProcessLogMessagesCompletedEventHandler
        
        '''<remarks/>
        Public Event PurgeBatchProcessLogMessagesCompleted As PurgeBatchProcessLogMessagesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetBatchProcessStatusCompleted As GetBatchProcessStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event GetBankReconciliationStatusCompleted As GetBankReconciliationStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveBankReconciliationTotalCompleted As SaveBankReconciliationTotalCompletedEventHandler
        
        '''<remarks/>
        Public Event HasProcessScheduledCompleted As HasProcessScheduledCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveBatchProcessLogMessageCompleted As SaveBatchProcessLogMessageCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCurrentDBDateTimeCompleted As GetCurrentDBDateTimeCompletedEventHandler
        
        '''<remarks/>
        Public Event IsAnyConflictFoundCompleted As IsAnyConflictFoundCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveMonthEndRestartCompleted As SaveMonthEndRestartCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveScheduledJobControlCompleted As SaveScheduledJobControlCompletedEventHandler
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/BankFileProcess", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BankFileProcess(ByVal stateOrItoSite As String, ByVal fileDate As Date, ByVal UserID As String) As String
            ' Invoke finds this method's SOAP metadata by the name string, serializes the three
            ' arguments in this order inside a wrapper element named after the operation, sends
            ' the request, and blocks until the reply. A SOAP fault is thrown here as a
            ' SoapException. The string must keep matching this method's name, and the array order
            ' must match the parameter list.
            Dim results() As Object = Me.Invoke("BankFileProcess", New Object() {stateOrItoSite, fileDate, UserID})
            ' The reply's return value sits at index 0. CType leaves Nothing as Nothing, so a
            ' missing return element reaches the caller as Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginBankFileProcess(ByVal stateOrItoSite As String, ByVal fileDate As Date, ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking and returns the IAsyncResult that
            ' EndBankFileProcess needs. The callback and asyncState pass to the base unchanged,
            ' and the callback is not marshalled back to the caller's context.
            Return Me.BeginInvoke("BankFileProcess", New Object() {stateOrItoSite, fileDate, UserID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndBankFileProcess(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginBankFileProcess on this same proxy. It
            ' blocks if the call is still running, and it rethrows any transport or SOAP error
            ' here rather than at Begin time.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BankFileProcessAsync(ByVal stateOrItoSite As String, ByVal fileDate As Date, ByVal UserID As String)
            ' Forwards Nothing as userState. Starting a second call with the same userState while
            ' the first is still pending makes the base class throw, so overlapping calls need the
            ' four-argument overload with a distinct state object each.
            Me.BankFileProcessAsync(stateOrItoSite, fileDate, UserID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BankFileProcessAsync(ByVal stateOrItoSite As String, ByVal fileDate As Date, ByVal UserID As String, ByVal userState As Object)
            ' The first Async call creates the delegate and later calls reuse it, so every
            ' BankFileProcessAsync call on this proxy completes through the same handler.
            If (Me.BankFileProcessOperationCompleted Is Nothing) Then
                Me.BankFileProcessOperationCompleted = AddressOf Me.OnBankFileProcessOperationCompleted
            End If
            ' Returns at once. When the reply, an error or a cancellation arrives, InvokeAsync
            ' calls the delegate with an InvokeCompletedEventArgs carrying the results array, any
            ' exception, the cancelled flag, and this userState.
            Me.InvokeAsync("BankFileProcess", New Object() {stateOrItoSite, fileDate, UserID}, Me.BankFileProcessOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the base InvokeAsync callback to the public event. Its only caller is the
        ''' delegate built above, so arg arrives as the InvokeCompletedEventArgs that InvokeAsync
        ''' supplies.
        ''' </summary>
        Private Sub OnBankFileProcessOperationCompleted(ByVal arg As Object)
            ' BankFileProcessCompletedEvent is the hidden backing field VB creates for the event.
            ' When no handler is attached, the result and any error are dropped without notice.
            If (Not (Me.BankFileProcessCompletedEvent) Is Nothing) Then
                ' The cast is needed because SendOrPostCallback passes its argument as a plain
                ' Object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array, not just index 0, goes to the event-args constructor
                ' together with Error, Cancelled and UserState. Handlers should check Error and
                ' Cancelled before reading the result.
                RaiseEvent BankFileProcessCompleted(Me, New BankFileProcessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/GetSiteList", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetSiteList() As String
            ' New Object(-1) {} has an upper bound of -1, which makes it an empty array, so the
            ' wrapped request element carries no child elements.
            Dim results() As Object = Me.Invoke("GetSiteList", New Object(-1) {})
            ' Index 0 holds the only return value, so the caller receives whatever string the
            ' service put there, Nothing included.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSiteList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same empty argument array as the blocking call; only the callback and state
            ' are added.
            Return Me.BeginInvoke("GetSiteList", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSiteList(ByVal asyncResult As System.IAsyncResult) As String
            ' The reply is read only when this is called, so skipping it leaves any error from the
            ' request unobserved.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSiteListAsync()
            ' Forwards Nothing as userState, so handlers see Nothing in UserState and at most one
            ' such call may be pending at a time.
            Me.GetSiteListAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSiteListAsync(ByVal userState As Object)
            ' Built once per proxy instance and then shared by every GetSiteListAsync call.
            If (Me.GetSiteListOperationCompleted Is Nothing) Then
                Me.GetSiteListOperationCompleted = AddressOf Me.OnGetSiteListOperationCompleted
            End If
            Me.InvokeAsync("GetSiteList", New Object(-1) {}, Me.GetSiteListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes, in the context captured when the Async call was made.
        ''' </summary>
        Private Sub OnGetSiteListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSiteListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the raw Results array; converting its first element is left to
                ' GetSiteListCompletedEventArgs.
                RaiseEvent GetSiteListCompleted(Me, New GetSiteListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/GetCurrentlyExecuting", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCurrentlyExecuting() As String
            ' Takes no arguments, so an empty array goes to Invoke; the operation name alone
            ' selects what the service runs.
            Dim results() As Object = Me.Invoke("GetCurrentlyExecuting", New Object(-1) {})
            ' A String result is returned as-is; this method parses nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCurrentlyExecuting(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair with EndGetCurrentlyExecuting to obtain the string; the IAsyncResult alone does
            ' not carry it.
            Return Me.BeginInvoke("GetCurrentlyExecuting", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCurrentlyExecuting(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke returns the same array shape as Invoke, so the value is again at index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCurrentlyExecutingAsync()
            ' Single-argument form for callers that do not need to correlate replies.
            Me.GetCurrentlyExecutingAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCurrentlyExecutingAsync(ByVal userState As Object)
            ' Lazy creation means the field stays Nothing until the first Async call on this
            ' instance.
            If (Me.GetCurrentlyExecutingOperationCompleted Is Nothing) Then
                Me.GetCurrentlyExecutingOperationCompleted = AddressOf Me.OnGetCurrentlyExecutingOperationCompleted
            End If
            ' The empty argument array mirrors the blocking call, so both paths produce the same
            ' request.
            Me.InvokeAsync("GetCurrentlyExecuting", New Object(-1) {}, Me.GetCurrentlyExecutingOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCurrentlyExecutingOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCurrentlyExecutingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the results for GetCurrentlyExecutingCompleted handlers; no conversion
                ' happens in this class.
                RaiseEvent GetCurrentlyExecutingCompleted(Me, New GetCurrentlyExecutingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/DeleteCurrentlyExecutingInfo", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DeleteCurrentlyExecutingInfo(ByVal batchProcessId As String)
            ' A Sub, so the reply array returned by Invoke is ignored. The call still blocks until
            ' the service answers, and a fault still throws here.
            Me.Invoke("DeleteCurrentlyExecutingInfo", New Object() {batchProcessId})
        End Sub
        
        '''<remarks/>
        Public Function BeginDeleteCurrentlyExecutingInfo(ByVal batchProcessId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete without waiting. EndDeleteCurrentlyExecutingInfo must still be
            ' called to learn whether it failed.
            Return Me.BeginInvoke("DeleteCurrentlyExecutingInfo", New Object() {batchProcessId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndDeleteCurrentlyExecutingInfo(ByVal asyncResult As System.IAsyncResult)
            ' Has no value to return, but calling it is how errors from the asynchronous delete
            ' reach the caller.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteCurrentlyExecutingInfoAsync(ByVal batchProcessId As String)
            ' Passes batchProcessId through unchanged with Nothing as userState.
            Me.DeleteCurrentlyExecutingInfoAsync(batchProcessId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteCurrentlyExecutingInfoAsync(ByVal batchProcessId As String, ByVal userState As Object)
            If (Me.DeleteCurrentlyExecutingInfoOperationCompleted Is Nothing) Then
                Me.DeleteCurrentlyExecutingInfoOperationCompleted = AddressOf Me.OnDeleteCurrentlyExecutingInfoOperationCompleted
            End If
            ' The single argument is wrapped in a one-element array; a Nothing batchProcessId is
            ' still sent.
            Me.InvokeAsync("DeleteCurrentlyExecutingInfo", New Object() {batchProcessId}, Me.DeleteCurrentlyExecutingInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for an operation that has no result to forward.
        ''' </summary>
        Private Sub OnDeleteCurrentlyExecutingInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteCurrentlyExecutingInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses the plain AsyncCompletedEventArgs, so handlers get only Error, Cancelled
                ' and UserState; invokeArgs.Results is not passed on.
                RaiseEvent DeleteCurrentlyExecutingInfoCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/DeleteScheduledJobStatus", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DeleteScheduledJobStatus()
            ' No arguments and no return value: the call only reports success by not throwing.
            Me.Invoke("DeleteScheduledJobStatus", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Function BeginDeleteScheduledJobStatus(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same empty request as the blocking form, sent without waiting.
            Return Me.BeginInvoke("DeleteScheduledJobStatus", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndDeleteScheduledJobStatus(ByVal asyncResult As System.IAsyncResult)
            ' Surfaces any fault from the asynchronous call; it returns nothing on success.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteScheduledJobStatusAsync()
            ' Nothing as userState means at most one such call may be outstanding on this proxy at
            ' a time.
            Me.DeleteScheduledJobStatusAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteScheduledJobStatusAsync(ByVal userState As Object)
            If (Me.DeleteScheduledJobStatusOperationCompleted Is Nothing) Then
                Me.DeleteScheduledJobStatusOperationCompleted = AddressOf Me.OnDeleteScheduledJobStatusOperationCompleted
            End If
            ' Completion is reported through DeleteScheduledJobStatusCompleted with
            ' AsyncCompletedEventArgs only.
            Me.InvokeAsync("DeleteScheduledJobStatus", New Object(-1) {}, Me.DeleteScheduledJobStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteScheduledJobStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteScheduledJobStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Like the other operations without a return value, this one raises plain
                ' completion arguments with no Results array.
                RaiseEvent DeleteScheduledJobStatusCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/GetLastBackupDate", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetLastBackupDate() As Date
            ' The only operation here whose reply is read as a Date.
            Dim results() As Object = Me.Invoke("GetLastBackupDate", New Object(-1) {})
            ' CType on a boxed Date unboxes it. If element 0 were Nothing, the conversion would
            ' give Date's default value (Date.MinValue) instead of throwing.
            Return CType(results(0),Date)
        End Function
        
        '''<remarks/>
        Public Function BeginGetLastBackupDate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the Date-returning call; the date is obtained only through
            ' EndGetLastBackupDate.
            Return Me.BeginInvoke("GetLastBackupDate", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetLastBackupDate(ByVal asyncResult As System.IAsyncResult) As Date
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Date conversion as the blocking call, applied to the array from EndInvoke.
            Return CType(results(0),Date)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetLastBackupDateAsync()
            ' Forwards with Nothing as userState.
            Me.GetLastBackupDateAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetLastBackupDateAsync(ByVal userState As Object)
            If (Me.GetLastBackupDateOperationCompleted Is Nothing) Then
                Me.GetLastBackupDateOperationCompleted = AddressOf Me.OnGetLastBackupDateOperationCompleted
            End If
            ' Handlers later receive the Date inside the results array handed to
            ' GetLastBackupDateCompletedEventArgs.
            Me.InvokeAsync("GetLastBackupDate", New Object(-1) {}, Me.GetLastBackupDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLastBackupDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLastBackupDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled travel alongside the results, so a failed call does not
                ' throw on this thread.
                RaiseEvent GetLastBackupDateCompleted(Me, New GetLastBackupDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/GetBatchTransactionData", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBatchTransactionData(ByVal batchFileName As String, ByVal startDate As Date, ByVal endDate As Date) As String
            ' Sends the file name and then the two dates, in this order. The Date values are
            ' written as XML dateTime text by the serializer. Nothing in this class checks that
            ' startDate is before endDate.
            Dim results() As Object = Me.Invoke("GetBatchTransactionData", New Object() {batchFileName, startDate, endDate})
            ' The returned String is passed through untouched; any structure inside it is for the
            ' caller to interpret.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBatchTransactionData(ByVal batchFileName As String, ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order must match the blocking call, because both read the same method
            ' metadata.
            Return Me.BeginInvoke("GetBatchTransactionData", New Object() {batchFileName, startDate, endDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBatchTransactionData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Result extraction is identical to the blocking form.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBatchTransactionDataAsync(ByVal batchFileName As String, ByVal startDate As Date, ByVal endDate As Date)
            ' Forwards all three values and Nothing as userState.
            Me.GetBatchTransactionDataAsync(batchFileName, startDate, endDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBatchTransactionDataAsync(ByVal batchFileName As String, ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            If (Me.GetBatchTransactionDataOperationCompleted Is Nothing) Then
                Me.GetBatchTransactionDataOperationCompleted = AddressOf Me.OnGetBatchTransactionDataOperationCompleted
            End If
            ' The argument array is built fresh for each call, so later changes to the caller's
            ' variables do not affect a request already started.
            Me.InvokeAsync("GetBatchTransactionData", New Object() {batchFileName, startDate, endDate}, Me.GetBatchTransactionDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBatchTransactionDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBatchTransactionDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion is reported through GetBatchTransactionDataCompleted.
                RaiseEvent GetBatchTransactionDataCompleted(Me, New GetBatchTransactionDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/GetEBTEODLogData", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetEBTEODLogData(ByVal startDate As Date, ByVal endDate As Date) As String
            ' Sends the two dates as the only arguments, start first. Swapping them here would
            ' send them swapped, since the parameters are matched by position.
            Dim results() As Object = Me.Invoke("GetEBTEODLogData", New Object() {startDate, endDate})
            ' Returns the service's string reply unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEBTEODLogData(ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same two-date argument array.
            Return Me.BeginInvoke("GetEBTEODLogData", New Object() {startDate, endDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEBTEODLogData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads index 0 from the array EndInvoke returns.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEBTEODLogDataAsync(ByVal startDate As Date, ByVal endDate As Date)
            ' Forwards both dates with Nothing as userState.
            Me.GetEBTEODLogDataAsync(startDate, endDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEBTEODLogDataAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            If (Me.GetEBTEODLogDataOperationCompleted Is Nothing) Then
                Me.GetEBTEODLogDataOperationCompleted = AddressOf Me.OnGetEBTEODLogDataOperationCompleted
            End If
            ' Uses the same two-element array shape as the blocking call.
            Me.InvokeAsync("GetEBTEODLogData", New Object() {startDate, endDate}, Me.GetEBTEODLogDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEBTEODLogDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEBTEODLogDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the outcome from GetEBTEODLogDataCompletedEventArgs built from
                ' these four values.
                RaiseEvent GetEBTEODLogDataCompleted(Me, New GetEBTEODLogDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/GetQUALATIAReturnFileServiceData", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetQUALATIAReturnFileServiceData(ByVal startDate As Date, ByVal endDate As Date) As String
            ' The name string must match the method name exactly, including case, because it is
            ' used to find this method's SOAP metadata.
            Dim results() As Object = Me.Invoke("GetQUALATIAReturnFileServiceData", New Object() {startDate, endDate})
            ' Index 0 carries the string reply.
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Function BeginGetQUALATIAReturnFileServiceData(ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form; the matching End method must be called with the returned IAsyncResult.
            Return Me.BeginInvoke("GetQUALATIAReturnFileServiceData", New Object() {startDate, endDate}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetQUALATIAReturnFileServiceData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same extraction as the blocking call.
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetQUALATIAReturnFileServiceDataAsync(ByVal startDate As Date, ByVal endDate As Date)
            ' Forwards both dates with Nothing as userState.
            Me.GetQUALATIAReturnFileServiceDataAsync(startDate, endDate, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetQUALATIAReturnFileServiceDataAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            If (Me.GetQUALATIAReturnFileServiceDataOperationCompleted Is Nothing) Then
                Me.GetQUALATIAReturnFileServiceDataOperationCompleted = AddressOf Me.OnGetQUALATIAReturnFileServiceDataOperationCompleted
            End If
            ' Starts the call and returns without waiting.
            Me.InvokeAsync("GetQUALATIAReturnFileServiceData", New Object() {startDate, endDate}, Me.GetQUALATIAReturnFileServiceDataOperationCompleted, userState)
        End Sub

        Private Sub OnGetQUALATIAReturnFileServiceDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetQUALATIAReturnFileServiceDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the outcome to any GetQUALATIAReturnFileServiceDataCompleted handlers.
                RaiseEvent GetQUALATIAReturnFileServiceDataCompleted(Me, New GetQUALATIAReturnFileServiceDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/GetRedemptionData", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRedemptionData(ByVal ebtDataFileDate As Date) As String
            ' A single Date argument, boxed into a one-element array.
            Dim results() As Object = Me.Invoke("GetRedemptionData", New Object() {ebtDataFileDate})
            ' The string reply is returned unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetRedemptionData(ByVal ebtDataFileDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same one-element array.
            Return Me.BeginInvoke("GetRedemptionData", New Object() {ebtDataFileDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetRedemptionData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the string reply at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRedemptionDataAsync(ByVal ebtDataFileDate As Date)
            ' Forwards the date with Nothing as userState.
            Me.GetRedemptionDataAsync(ebtDataFileDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRedemptionDataAsync(ByVal ebtDataFileDate As Date, ByVal userState As Object)
            If (Me.GetRedemptionDataOperationCompleted Is Nothing) Then
                Me.GetRedemptionDataOperationCompleted = AddressOf Me.OnGetRedemptionDataOperationCompleted
            End If
            ' Completion runs OnGetRedemptionDataOperationCompleted through the shared delegate.
            Me.InvokeAsync("GetRedemptionData", New Object() {ebtDataFileDate}, Me.GetRedemptionDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRedemptionDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRedemptionDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the event arguments in
                ' this order, matching the constructor's parameters.
                RaiseEvent GetRedemptionDataCompleted(Me, New GetRedemptionDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/GetWICActivityData", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetWICActivityData(ByVal ebtDataFileDate As Date) As String
            ' Same one-date request shape as GetRedemptionData, but sent under a different
            ' operation name.
            Dim results() As Object = Me.Invoke("GetWICActivityData", New Object() {ebtDataFileDate})
            ' Returns the reply string at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetWICActivityData(ByVal ebtDataFileDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form; the callback is not marshalled back to the caller's context.
            Return Me.BeginInvoke("GetWICActivityData", New Object() {ebtDataFileDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetWICActivityData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the string reply at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetWICActivityDataAsync(ByVal ebtDataFileDate As Date)
            ' Forwards the date with Nothing as userState.
            Me.GetWICActivityDataAsync(ebtDataFileDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetWICActivityDataAsync(ByVal ebtDataFileDate As Date, ByVal userState As Object)
            If (Me.GetWICActivityDataOperationCompleted Is Nothing) Then
                Me.GetWICActivityDataOperationCompleted = AddressOf Me.OnGetWICActivityDataOperationCompleted
            End If
            ' Uses the cached delegate created just above, or on an earlier call.
            Me.InvokeAsync("GetWICActivityData", New Object() {ebtDataFileDate}, Me.GetWICActivityDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetWICActivityDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWICActivityDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetWICActivityDataCompleted only when a handler was attached before the
                ' reply arrived.
                RaiseEvent GetWICActivityDataCompleted(Me, New GetWICActivityDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/GetVendorActivityData", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorActivityData(ByVal ebtDataFileDate As Date) As String
            ' One Date argument sent by position inside the wrapper element.
            Dim results() As Object = Me.Invoke("GetVendorActivityData", New Object() {ebtDataFileDate})
            ' Returns the reply string at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorActivityData(ByVal ebtDataFileDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the vendor activity request.
            Return Me.BeginInvoke("GetVendorActivityData", New Object() {ebtDataFileDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorActivityData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Errors from the asynchronous call surface here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorActivityDataAsync(ByVal ebtDataFileDate As Date)
            ' Forwards with Nothing as userState.
            Me.GetVendorActivityDataAsync(ebtDataFileDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorActivityDataAsync(ByVal ebtDataFileDate As Date, ByVal userState As Object)
            If (Me.GetVendorActivityDataOperationCompleted Is Nothing) Then
                Me.GetVendorActivityDataOperationCompleted = AddressOf Me.OnGetVendorActivityDataOperationCompleted
            End If
            ' Returns at once; the outcome arrives through GetVendorActivityDataCompleted.
            Me.InvokeAsync("GetVendorActivityData", New Object() {ebtDataFileDate}, Me.GetVendorActivityDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorActivityDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorActivityDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the event arguments from the completed invocation.
                RaiseEvent GetVendorActivityDataCompleted(Me, New GetVendorActivityDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/GetExpiredBenefitsData", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetExpiredBenefitsData(ByVal ebtDataFileDate As Date) As String
            ' Another single-date request, distinguished only by its operation name.
            Dim results() As Object = Me.Invoke("GetExpiredBenefitsData", New Object() {ebtDataFileDate})
            ' Returns the reply string at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetExpiredBenefitsData(ByVal ebtDataFileDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same argument array.
            Return Me.BeginInvoke("GetExpiredBenefitsData", New Object() {ebtDataFileDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetExpiredBenefitsData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the string reply at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetExpiredBenefitsDataAsync(ByVal ebtDataFileDate As Date)
            ' Forwards with Nothing as userState.
            Me.GetExpiredBenefitsDataAsync(ebtDataFileDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetExpiredBenefitsDataAsync(ByVal ebtDataFileDate As Date, ByVal userState As Object)
            If (Me.GetExpiredBenefitsDataOperationCompleted Is Nothing) Then
                Me.GetExpiredBenefitsDataOperationCompleted = AddressOf Me.OnGetExpiredBenefitsDataOperationCompleted
            End If
            ' Starts the request without blocking.
            Me.InvokeAsync("GetExpiredBenefitsData", New Object() {ebtDataFileDate}, Me.GetExpiredBenefitsDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetExpiredBenefitsDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetExpiredBenefitsDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the outcome to GetExpiredBenefitsDataCompleted handlers.
                RaiseEvent GetExpiredBenefitsDataCompleted(Me, New GetExpiredBenefitsDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/GetNxtSeqNum", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetNxtSeqNum(ByVal batchTransType As String) As String
            ' Sends batchTransType as the only argument and returns the service's answer as a
            ' String, not a number. Any numeric parsing is up to the caller.
            Dim results() As Object = Me.Invoke("GetNxtSeqNum", New Object() {batchTransType})
            ' Nothing comes back as Nothing, so callers that parse the value should expect that
            ' case.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetNxtSeqNum(ByVal batchTransType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form; two overlapping Begin calls are independent requests to the service.
            Return Me.BeginInvoke("GetNxtSeqNum", New Object() {batchTransType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetNxtSeqNum(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the string reply at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetNxtSeqNumAsync(ByVal batchTransType As String)
            ' Forwards with Nothing as userState.
            Me.GetNxtSeqNumAsync(batchTransType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetNxtSeqNumAsync(ByVal batchTransType As String, ByVal userState As Object)
            If (Me.GetNxtSeqNumOperationCompleted Is Nothing) Then
                Me.GetNxtSeqNumOperationCompleted = AddressOf Me.OnGetNxtSeqNumOperationCompleted
            End If
            ' Completion goes through OnGetNxtSeqNumOperationCompleted.
            Me.InvokeAsync("GetNxtSeqNum", New Object() {batchTransType}, Me.GetNxtSeqNumOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetNxtSeqNumOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNxtSeqNumCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetNxtSeqNumCompleted with the results array intact.
                RaiseEvent GetNxtSeqNumCompleted(Me, New GetNxtSeqNumCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/ResetSequenceNumber", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResetSequenceNumber(ByVal batchTransType As String, ByVal newSeqNum As Long) As String
            ' newSeqNum is a Long boxed into the array and serialized as an XML long, so values
            ' beyond the Integer range pass through intact.
            Dim results() As Object = Me.Invoke("ResetSequenceNumber", New Object() {batchTransType, newSeqNum})
            ' Returns the service's string reply at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginResetSequenceNumber(ByVal batchTransType As String, ByVal newSeqNum As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form boxes the same two arguments in the same order.
            Return Me.BeginInvoke("ResetSequenceNumber", New Object() {batchTransType, newSeqNum}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResetSequenceNumber(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the string reply at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResetSequenceNumberAsync(ByVal batchTransType As String, ByVal newSeqNum As Long)
            ' Forwards both values with Nothing as userState.
            Me.ResetSequenceNumberAsync(batchTransType, newSeqNum, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResetSequenceNumberAsync(ByVal batchTransType As String, ByVal newSeqNum As Long, ByVal userState As Object)
            If (Me.ResetSequenceNumberOperationCompleted Is Nothing) Then
                Me.ResetSequenceNumberOperationCompleted = AddressOf Me.OnResetSequenceNumberOperationCompleted
            End If
            ' Starts the reset without waiting.
            Me.InvokeAsync("ResetSequenceNumber", New Object() {batchTransType, newSeqNum}, Me.ResetSequenceNumberOperationCompleted, userState)
        End Sub
        
        Private Sub OnResetSequenceNumberOperationCompleted(ByVal arg As Object)
            If (Not (Me.ResetSequenceNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the outcome to ResetSequenceNumberCompleted handlers.
                RaiseEvent ResetSequenceNumberCompleted(Me, New ResetSequenceNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/SaveEBTConnectionInfo", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveEBTConnectionInfo(ByVal connectionInfoXmlData As String) As String
            ' The argument is sent as one string element, so any XML text it holds is escaped as
            ' character data rather than inserted as child elements.
            Dim results() As Object = Me.Invoke("SaveEBTConnectionInfo", New Object() {connectionInfoXmlData})
            ' Returns the service's string reply at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveEBTConnectionInfo(ByVal connectionInfoXmlData As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same single string argument.
            Return Me.BeginInvoke("SaveEBTConnectionInfo", New Object() {connectionInfoXmlData}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveEBTConnectionInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the string reply at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveEBTConnectionInfoAsync(ByVal connectionInfoXmlData As String)
            ' Forwards with Nothing as userState.
            Me.SaveEBTConnectionInfoAsync(connectionInfoXmlData, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveEBTConnectionInfoAsync(ByVal connectionInfoXmlData As String, ByVal userState As Object)
            If (Me.SaveEBTConnectionInfoOperationCompleted Is Nothing) Then
                Me.SaveEBTConnectionInfoOperationCompleted = AddressOf Me.OnSaveEBTConnectionInfoOperationCompleted
            End If
            ' Starts the save without blocking.
            Me.InvokeAsync("SaveEBTConnectionInfo", New Object() {connectionInfoXmlData}, Me.SaveEBTConnectionInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveEBTConnectionInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveEBTConnectionInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SaveEBTConnectionInfoCompleted with the results, error, cancelled flag
                ' and state.
                RaiseEvent SaveEBTConnectionInfoCompleted(Me, New SaveEBTConnectionInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/GetEBTConnectionInfo", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetEBTConnectionInfo() As String
            ' No arguments; the reply string is the whole payload.
            Dim results() As Object = Me.Invoke("GetEBTConnectionInfo", New Object(-1) {})
            ' Any XML inside the returned string is not parsed here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEBTConnectionInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with an empty argument array.
            Return Me.BeginInvoke("GetEBTConnectionInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEBTConnectionInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the string reply at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEBTConnectionInfoAsync()
            ' Forwards with Nothing as userState.
            Me.GetEBTConnectionInfoAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEBTConnectionInfoAsync(ByVal userState As Object)
            If (Me.GetEBTConnectionInfoOperationCompleted Is Nothing) Then
                Me.GetEBTConnectionInfoOperationCompleted = AddressOf Me.OnGetEBTConnectionInfoOperationCompleted
            End If
            ' Completion goes through OnGetEBTConnectionInfoOperationCompleted.
            Me.InvokeAsync("GetEBTConnectionInfo", New Object(-1) {}, Me.GetEBTConnectionInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEBTConnectionInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEBTConnectionInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the outcome to GetEBTConnectionInfoCompleted handlers.
                RaiseEvent GetEBTConnectionInfoCompleted(Me, New GetEBTConnectionInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/PurgeEBTReturnFileServiceLog", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function PurgeEBTReturnFileServiceLog(ByVal startDate As Date, ByVal endDate As Date) As String
            ' Sends the two dates in order and, unlike the other purge call, reads back a string
            ' result.
            Dim results() As Object = Me.Invoke("PurgeEBTReturnFileServiceLog", New Object() {startDate, endDate})
            ' Returns the reply string at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginPurgeEBTReturnFileServiceLog(ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same two dates.
            Return Me.BeginInvoke("PurgeEBTReturnFileServiceLog", New Object() {startDate, endDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPurgeEBTReturnFileServiceLog(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the string reply at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PurgeEBTReturnFileServiceLogAsync(ByVal startDate As Date, ByVal endDate As Date)
            ' Forwards both dates with Nothing as userState.
            Me.PurgeEBTReturnFileServiceLogAsync(startDate, endDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PurgeEBTReturnFileServiceLogAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            If (Me.PurgeEBTReturnFileServiceLogOperationCompleted Is Nothing) Then
                Me.PurgeEBTReturnFileServiceLogOperationCompleted = AddressOf Me.OnPurgeEBTReturnFileServiceLogOperationCompleted
            End If
            ' Starts the purge without waiting.
            Me.InvokeAsync("PurgeEBTReturnFileServiceLog", New Object() {startDate, endDate}, Me.PurgeEBTReturnFileServiceLogOperationCompleted, userState)
        End Sub
        
        Private Sub OnPurgeEBTReturnFileServiceLogOperationCompleted(ByVal arg As Object)
            If (Not (Me.PurgeEBTReturnFileServiceLogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises PurgeEBTReturnFileServiceLogCompleted with the results array.
                RaiseEvent PurgeEBTReturnFileServiceLogCompleted(Me, New PurgeEBTReturnFileServiceLogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/RecoverBatchFile", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function RecoverBatchFile(ByVal batchTransType As String, ByVal fileDate As Date) As String
            ' Sends the type string first and then the date, matching the parameter order.
            Dim results() As Object = Me.Invoke("RecoverBatchFile", New Object() {batchTransType, fileDate})
            ' Returns the reply string at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginRecoverBatchFile(ByVal batchTransType As String, ByVal fileDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same two-element array.
            Return Me.BeginInvoke("RecoverBatchFile", New Object() {batchTransType, fileDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRecoverBatchFile(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the string reply at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RecoverBatchFileAsync(ByVal batchTransType As String, ByVal fileDate As Date)
            ' Forwards with Nothing as userState.
            Me.RecoverBatchFileAsync(batchTransType, fileDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RecoverBatchFileAsync(ByVal batchTransType As String, ByVal fileDate As Date, ByVal userState As Object)
            If (Me.RecoverBatchFileOperationCompleted Is Nothing) Then
                Me.RecoverBatchFileOperationCompleted = AddressOf Me.OnRecoverBatchFileOperationCompleted
            End If
            ' Starts the request without blocking.
            Me.InvokeAsync("RecoverBatchFile", New Object() {batchTransType, fileDate}, Me.RecoverBatchFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnRecoverBatchFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.RecoverBatchFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the outcome to RecoverBatchFileCompleted handlers.
                RaiseEvent RecoverBatchFileCompleted(Me, New RecoverBatchFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/GetBatchProcessLogMessages", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBatchProcessLogMessages(ByVal processId As String, ByVal fromDate As Date, ByVal toDate As Date) As String
            ' Sends processId and the two dates. In the wrapped request, the element names follow
            ' these parameter names, so renaming a parameter changes what is sent.
            Dim results() As Object = Me.Invoke("GetBatchProcessLogMessages", New Object() {processId, fromDate, toDate})
            ' Returns the reply string at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBatchProcessLogMessages(ByVal processId As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same three arguments.
            Return Me.BeginInvoke("GetBatchProcessLogMessages", New Object() {processId, fromDate, toDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBatchProcessLogMessages(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the string reply at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBatchProcessLogMessagesAsync(ByVal processId As String, ByVal fromDate As Date, ByVal toDate As Date)
            ' Forwards with Nothing as userState.
            Me.GetBatchProcessLogMessagesAsync(processId, fromDate, toDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBatchProcessLogMessagesAsync(ByVal processId As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            If (Me.GetBatchProcessLogMessagesOperationCompleted Is Nothing) Then
                Me.GetBatchProcessLogMessagesOperationCompleted = AddressOf Me.OnGetBatchProcessLogMessagesOperationCompleted
            End If
            ' Starts the request without blocking.
            Me.InvokeAsync("GetBatchProcessLogMessages", New Object() {processId, fromDate, toDate}, Me.GetBatchProcessLogMessagesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBatchProcessLogMessagesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBatchProcessLogMessagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetBatchProcessLogMessagesCompleted with the results array.
                RaiseEvent GetBatchProcessLogMessagesCompleted(Me, New GetBatchProcessLogMessagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/PurgeBatchProcessLogMessages", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Sub PurgeBatchProcessLogMessages(ByVal processId As String, ByVal fromDate As Date, ByVal todate As Date)
            ' A Sub, so the reply is ignored. The third parameter is spelled todate here, and
            ' since parameter names become element names, it differs in case from the toDate used
            ' by GetBatchProcessLogMessages.
            Me.Invoke("PurgeBatchProcessLogMessages", New Object() {processId, fromDate, todate})
        End Sub
        
        '''<remarks/>
        Public Function BeginPurgeBatchProcessLogMessages(ByVal processId As String, ByVal fromDate As Date, ByVal todate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same three arguments.
            Return Me.BeginInvoke("PurgeBatchProcessLogMessages", New Object() {processId, fromDate, todate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndPurgeBatchProcessLogMessages(ByVal asyncResult As System.IAsyncResult)
            ' Returns nothing, but must be called to observe failures.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PurgeBatchProcessLogMessagesAsync(ByVal processId As String, ByVal fromDate As Date, ByVal todate As Date)
            ' Forwards with Nothing as userState.
            Me.PurgeBatchProcessLogMessagesAsync(processId, fromDate, todate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PurgeBatchProcessLogMessagesAsync(ByVal processId As String, ByVal fromDate As Date, ByVal todate As Date, ByVal userState As Object)
            If (Me.PurgeBatchProcessLogMessagesOperationCompleted Is Nothing) Then
                Me.PurgeBatchProcessLogMessagesOperationCompleted = AddressOf Me.OnPurgeBatchProcessLogMessagesOperationCompleted
            End If
            ' Starts the purge without blocking.
            Me.InvokeAsync("PurgeBatchProcessLogMessages", New Object() {processId, fromDate, todate}, Me.PurgeBatchProcessLogMessagesOperationCompleted, userState)
        End Sub
        
        Private Sub OnPurgeBatchProcessLogMessagesOperationCompleted(ByVal arg As Object)
            If (Not (Me.PurgeBatchProcessLogMessagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No Results array is passed, because this operation returns nothing; handlers get
                ' only Error, Cancelled and UserState.
                RaiseEvent PurgeBatchProcessLogMessagesCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/GetBatchProcessStatus", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBatchProcessStatus(ByVal processId As String) As String
            ' Single processId argument; the status comes back as a String.
            Dim results() As Object = Me.Invoke("GetBatchProcessStatus", New Object() {processId})
            ' Returns the reply string at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBatchProcessStatus(ByVal processId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same one-element array.
            Return Me.BeginInvoke("GetBatchProcessStatus", New Object() {processId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBatchProcessStatus(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the string reply at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBatchProcessStatusAsync(ByVal processId As String)
            ' Forwards with Nothing as userState.
            Me.GetBatchProcessStatusAsync(processId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBatchProcessStatusAsync(ByVal processId As String, ByVal userState As Object)
            If (Me.GetBatchProcessStatusOperationCompleted Is Nothing) Then
                Me.GetBatchProcessStatusOperationCompleted = AddressOf Me.OnGetBatchProcessStatusOperationCompleted
            End If
            ' Starts the status query without blocking.
            Me.InvokeAsync("GetBatchProcessStatus", New Object() {processId}, Me.GetBatchProcessStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBatchProcessStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBatchProcessStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the outcome to GetBatchProcessStatusCompleted handlers.
                RaiseEvent GetBatchProcessStatusCompleted(Me, New GetBatchProcessStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/GetBankReconciliationStatus", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBankReconciliationStatus(ByVal monthEndDate As Date) As String
            ' One Date argument named monthEndDate; any adjustment of the date is left to the
            ' service.
            Dim results() As Object = Me.Invoke("GetBankReconciliationStatus", New Object() {monthEndDate})
            ' Returns the reply string at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBankReconciliationStatus(ByVal monthEndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same argument.
            Return Me.BeginInvoke("GetBankReconciliationStatus", New Object() {monthEndDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBankReconciliationStatus(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the string reply at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBankReconciliationStatusAsync(ByVal monthEndDate As Date)
            ' Forwards with Nothing as userState.
            Me.GetBankReconciliationStatusAsync(monthEndDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBankReconciliationStatusAsync(ByVal monthEndDate As Date, ByVal userState As Object)
            If (Me.GetBankReconciliationStatusOperationCompleted Is Nothing) Then
                Me.GetBankReconciliationStatusOperationCompleted = AddressOf Me.OnGetBankReconciliationStatusOperationCompleted
            End If
            ' Starts the request without blocking.
            Me.InvokeAsync("GetBankReconciliationStatus", New Object() {monthEndDate}, Me.GetBankReconciliationStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBankReconciliationStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBankReconciliationStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetBankReconciliationStatusCompleted with the results array.
                RaiseEvent GetBankReconciliationStatusCompleted(Me, New GetBankReconciliationStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/SaveBankReconciliationTotal", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveBankReconciliationTotal(ByVal monthEndDate As Date, ByVal amountPaid As Decimal) As String
            ' amountPaid is a Decimal, so a value such as 1234.50 is boxed and serialized without
            ' the binary rounding a Double could add.
            Dim results() As Object = Me.Invoke("SaveBankReconciliationTotal", New Object() {monthEndDate, amountPaid})
            ' Returns the reply string at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveBankReconciliationTotal(ByVal monthEndDate As Date, ByVal amountPaid As Decimal, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same date and amount.
            Return Me.BeginInvoke("SaveBankReconciliationTotal", New Object() {monthEndDate, amountPaid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveBankReconciliationTotal(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the string reply at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveBankReconciliationTotalAsync(ByVal monthEndDate As Date, ByVal amountPaid As Decimal)
            ' Forwards with Nothing as userState.
            Me.SaveBankReconciliationTotalAsync(monthEndDate, amountPaid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveBankReconciliationTotalAsync(ByVal monthEndDate As Date, ByVal amountPaid As Decimal, ByVal userState As Object)
            If (Me.SaveBankReconciliationTotalOperationCompleted Is Nothing) Then
                Me.SaveBankReconciliationTotalOperationCompleted = AddressOf Me.OnSaveBankReconciliationTotalOperationCompleted
            End If
            ' Starts the save without blocking.
            Me.InvokeAsync("SaveBankReconciliationTotal", New Object() {monthEndDate, amountPaid}, Me.SaveBankReconciliationTotalOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveBankReconciliationTotalOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveBankReconciliationTotalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the outcome to SaveBankReconciliationTotalCompleted handlers.
                RaiseEvent SaveBankReconciliationTotalCompleted(Me, New SaveBankReconciliationTotalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/HasProcessScheduled", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function HasProcessScheduled(ByVal ProcessId As String) As String
            ' The parameter is spelled ProcessId with a capital P. Because parameter names become
            ' element names, this differs from the processId used elsewhere. The answer comes back
            ' as a String, not a Boolean.
            Dim results() As Object = Me.Invoke("HasProcessScheduled", New Object() {ProcessId})
            ' Returns the reply string at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginHasProcessScheduled(ByVal ProcessId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same argument.
            Return Me.BeginInvoke("HasProcessScheduled", New Object() {ProcessId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndHasProcessScheduled(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the string reply at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HasProcessScheduledAsync(ByVal ProcessId As String)
            ' Forwards with Nothing as userState.
            Me.HasProcessScheduledAsync(ProcessId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HasProcessScheduledAsync(ByVal ProcessId As String, ByVal userState As Object)
            If (Me.HasProcessScheduledOperationCompleted Is Nothing) Then
                Me.HasProcessScheduledOperationCompleted = AddressOf Me.OnHasProcessScheduledOperationCompleted
            End If
            ' Starts the query without blocking.
            Me.InvokeAsync("HasProcessScheduled", New Object() {ProcessId}, Me.HasProcessScheduledOperationCompleted, userState)
        End Sub
        
        Private Sub OnHasProcessScheduledOperationCompleted(ByVal arg As Object)
            If (Not (Me.HasProcessScheduledCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises HasProcessScheduledCompleted with the results array.
                RaiseEvent HasProcessScheduledCompleted(Me, New HasProcessScheduledCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/SaveBatchProcessLogMessage", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveBatchProcessLogMessage(ByVal logMessage As String, ByVal processId As String) As String
            ' The message is sent first and processId second, the reverse of the order most other
            ' calls here use for processId.
            Dim results() As Object = Me.Invoke("SaveBatchProcessLogMessage", New Object() {logMessage, processId})
            ' Returns the reply string at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveBatchProcessLogMessage(ByVal logMessage As String, ByVal processId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form; it keeps the same message-then-id order.
            Return Me.BeginInvoke("SaveBatchProcessLogMessage", New Object() {logMessage, processId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveBatchProcessLogMessage(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the string reply at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveBatchProcessLogMessageAsync(ByVal logMessage As String, ByVal processId As String)
            ' Forwards with Nothing as userState.
            Me.SaveBatchProcessLogMessageAsync(logMessage, processId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveBatchProcessLogMessageAsync(ByVal logMessage As String, ByVal processId As String, ByVal userState As Object)
            If (Me.SaveBatchProcessLogMessageOperationCompleted Is Nothing) Then
                Me.SaveBatchProcessLogMessageOperationCompleted = AddressOf Me.OnSaveBatchProcessLogMessageOperationCompleted
            End If
            ' Starts the save without blocking.
            Me.InvokeAsync("SaveBatchProcessLogMessage", New Object() {logMessage, processId}, Me.SaveBatchProcessLogMessageOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveBatchProcessLogMessageOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveBatchProcessLogMessageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the outcome to SaveBatchProcessLogMessageCompleted handlers.
                RaiseEvent SaveBatchProcessLogMessageCompleted(Me, New SaveBatchProcessLogMessageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/GetCurrentDBDateTime", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetCurrentDBDateTime() As String
            ' No arguments; the server's time comes back as a String rather than a Date, so
            ' callers must parse it.
            Dim results() As Object = Me.Invoke("GetCurrentDBDateTime", New Object(-1) {})
            ' Returns the reply string at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCurrentDBDateTime(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with an empty argument array.
            Return Me.BeginInvoke("GetCurrentDBDateTime", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCurrentDBDateTime(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the string reply at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCurrentDBDateTimeAsync()
            ' Forwards with Nothing as userState.
            Me.GetCurrentDBDateTimeAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCurrentDBDateTimeAsync(ByVal userState As Object)
            If (Me.GetCurrentDBDateTimeOperationCompleted Is Nothing) Then
                Me.GetCurrentDBDateTimeOperationCompleted = AddressOf Me.OnGetCurrentDBDateTimeOperationCompleted
            End If
            ' Starts the request without blocking.
            Me.InvokeAsync("GetCurrentDBDateTime", New Object(-1) {}, Me.GetCurrentDBDateTimeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCurrentDBDateTimeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCurrentDBDateTimeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetCurrentDBDateTimeCompleted with the results array.
                RaiseEvent GetCurrentDBDateTimeCompleted(Me, New GetCurrentDBDateTimeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/IsAnyConflictFound", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsAnyConflictFound(ByVal ProcessId As String) As String
            ' Sends ProcessId, again with a capital P, and returns the answer as a String.
            Dim results() As Object = Me.Invoke("IsAnyConflictFound", New Object() {ProcessId})
            ' Returns the reply string at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginIsAnyConflictFound(ByVal ProcessId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same argument.
            Return Me.BeginInvoke("IsAnyConflictFound", New Object() {ProcessId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsAnyConflictFound(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the string reply at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsAnyConflictFoundAsync(ByVal ProcessId As String)
            ' Forwards with Nothing as userState.
            Me.IsAnyConflictFoundAsync(ProcessId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IsAnyConflictFoundAsync(ByVal ProcessId As String, ByVal userState As Object)
            If (Me.IsAnyConflictFoundOperationCompleted Is Nothing) Then
                Me.IsAnyConflictFoundOperationCompleted = AddressOf Me.OnIsAnyConflictFoundOperationCompleted
            End If
            ' Starts the check without blocking.
            Me.InvokeAsync("IsAnyConflictFound", New Object() {ProcessId}, Me.IsAnyConflictFoundOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsAnyConflictFoundOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsAnyConflictFoundCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the outcome to IsAnyConflictFoundCompleted handlers.
                RaiseEvent IsAnyConflictFoundCompleted(Me, New IsAnyConflictFoundCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/SaveMonthEndRestart", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveMonthEndRestart(ByVal monthEndRestart As String) As String
            ' Sends one string argument named monthEndRestart and returns a string reply.
            Dim results() As Object = Me.Invoke("SaveMonthEndRestart", New Object() {monthEndRestart})
            ' Returns the reply string at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveMonthEndRestart(ByVal monthEndRestart As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same argument.
            Return Me.BeginInvoke("SaveMonthEndRestart", New Object() {monthEndRestart}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveMonthEndRestart(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the string reply at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveMonthEndRestartAsync(ByVal monthEndRestart As String)
            ' Forwards with Nothing as userState.
            Me.SaveMonthEndRestartAsync(monthEndRestart, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveMonthEndRestartAsync(ByVal monthEndRestart As String, ByVal userState As Object)
            If (Me.SaveMonthEndRestartOperationCompleted Is Nothing) Then
                Me.SaveMonthEndRestartOperationCompleted = AddressOf Me.OnSaveMonthEndRestartOperationCompleted
            End If
            ' Starts the save without blocking.
            Me.InvokeAsync("SaveMonthEndRestart", New Object() {monthEndRestart}, Me.SaveMonthEndRestartOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveMonthEndRestartOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveMonthEndRestartCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SaveMonthEndRestartCompleted with the results array.
                RaiseEvent SaveMonthEndRestartCompleted(Me, New SaveMonthEndRestartCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/SaveScheduledJobControl", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SaveScheduledJobControl(ByVal processId As String, ByVal hasScheduled As Boolean, ByVal EOMRestart As Boolean)
            ' A Sub whose two Boolean arguments are serialized as XML true or false. The reply is
            ' discarded, and success shows only as the absence of an exception.
            Me.Invoke("SaveScheduledJobControl", New Object() {processId, hasScheduled, EOMRestart})
        End Sub
        
        '''<remarks/>
        Public Function BeginSaveScheduledJobControl(ByVal processId As String, ByVal hasScheduled As Boolean, ByVal EOMRestart As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same three arguments.
            Return Me.BeginInvoke("SaveScheduledJobControl", New Object() {processId, hasScheduled, EOMRestart}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndSaveScheduledJobControl(ByVal asyncResult As System.IAsyncResult)
            ' Returns nothing, but must be called to observe failures.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveScheduledJobControlAsync(ByVal processId As String, ByVal hasScheduled As Boolean, ByVal EOMRestart As Boolean)
            ' Forwards with Nothing as userState.
            Me.SaveScheduledJobControlAsync(processId, hasScheduled, EOMRestart, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveScheduledJobControlAsync(ByVal processId As String, ByVal hasScheduled As Boolean, ByVal EOMRestart As Boolean, ByVal userState As Object)
            If (Me.SaveScheduledJobControlOperationCompleted Is Nothing) Then
                Me.SaveScheduledJobControlOperationCompleted = AddressOf Me.OnSaveScheduledJobControlOperationCompleted
            End If
            ' Starts the save without blocking.
            Me.InvokeAsync("SaveScheduledJobControl", New Object() {processId, hasScheduled, EOMRestart}, Me.SaveScheduledJobControlOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveScheduledJobControlOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveScheduledJobControlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs again, as for the other operations without a
                ' return value.
                RaiseEvent SaveScheduledJobControlCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Shadows the base method and only forwards to it. It asks the base class to cancel
            ' the pending InvokeAsync call that was started with this userState.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or String.Empty returns False before System.Uri is built, because the Uri
            ' constructor throws on those inputs.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes this constructor throw UriFormatException, which
            ' propagates to the Url setter or constructor that called this method.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port gives the scheme default when none is written (80 for http, 443 for https), so
            ' only an explicitly written port of 1024 or more qualifies.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
