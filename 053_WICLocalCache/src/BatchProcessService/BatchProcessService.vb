' Wraps a remote SOAP endpoint in a client proxy built on SoapHttpClientProtocol and exposes
' fifteen remote operations. Each operation can be called three ways: a blocking method that goes
' through Invoke, a Begin/End pair over BeginInvoke and EndInvoke, and an event-based XAsync
' method that hands InvokeAsync a per-operation SendOrPostCallback, which then raises the matching
' XCompleted event. Arguments travel as an object array in the remote parameter order. Results
' come back as an object array whose first element is cast to the declared return type. The
' shadowed Url and UseDefaultCredentials properties share one flag, and that flag decides whether
' moving the endpoint away from a localhost address turns default credentials off.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace BatchProcessService
    
    ''' <summary>
    ''' WebServiceBindingAttribute names the SOAP binding and namespace that every method below
    ''' belongs to. DebuggerStepThroughAttribute makes the debugger step over these members instead
    ''' of into them. DesignerCategoryAttribute("code") makes designers open the class as code
    ''' rather than as a component surface.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BatchProcessServiceSoap", [Namespace]:="http://tempuri.org/WIC.Services/BatchProcessService")>  _
    Public Class BatchProcessService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One completion delegate per operation, all declared the same way. Each stays Nothing
        ''' until the first XAsync call for its operation assigns it. Later calls reuse that same
        ''' delegate, so repeated asynchronous calls do not allocate a new one each time.
        ''' </summary>
        Private BankFileProcessOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCurrentlyExecutingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteCurrentlyExecutingInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteScheduledJobStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLastBackupDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBatchProcessLogMessagesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PurgeBatchProcessLogMessagesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBatchProcessStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBankReconciliationStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private HasProcessScheduledOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveBatchProcessLogMessageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCurrentDBDateTimeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsAnyConflictFoundOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveMonthEndRestartOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveScheduledJobControlOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Starts False like any Boolean field. It becomes True when the constructor finds a
        ''' non-local endpoint or when UseDefaultCredentials is assigned through this class. While
        ''' it is False, the Url setter may clear default credentials on its own.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' MyBase.New runs first, so the base protocol is ready before the Url assignment below
        ''' goes through the shadowing setter.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This assignment goes through the Shadows Url setter, not the base property. The
            ' setter's first test reads the base URL as it stands before this line, and the helper
            ' returns False for a Nothing or empty URL without parsing it.
            Me.Url = "http://localhost/Wic.Services/BatchProcessService.asmx"
            ' The default endpoint names no port, so System.Uri reports the http default of 80.
            ' Because 80 is below 1024, the helper returns False and construction takes the Else
            ' branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Only reached for a localhost endpoint on port 1024 or higher. Default
                ' credentials are switched on, and the flag is reset to False so that a later move
                ' to a non-local URL can switch them off again.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Marks the credential choice as settled for a non-local endpoint, which stops the
                ' Url setter from changing UseDefaultCredentials later.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base Url rather than overriding it. Code that holds this type runs the
        ''' credential check, but code that reaches the object through a SoapHttpClientProtocol
        ''' reference sets the base property directly and skips the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three tests must pass, and AndAlso stops at the first False, so the new
                ' value is parsed only when the old URL is local and the flag is still False.
                ' Example: the old URL is localhost on port 8080 (local) and the new URL names a
                ' remote host; the credentials are cleared. If both URLs are localhost on high
                ' ports, nothing changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property, not Me.UseDefaultCredentials, so the flag stays
                    ' False. Going through the shadowing setter would set the flag to True and
                    ' freeze later Url checks.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored after the check, because the check compares the old base URL with the
                ' incoming value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment through this type also records that
        ''' credentials were chosen on purpose.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once this is True, the Url setter no longer touches credentials for the life of
                ' the instance, whatever the caller assigned.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' One completion event per operation, raised only from the matching private
        ''' OnXOperationCompleted method. Four operations that return nothing
        ''' (DeleteCurrentlyExecutingInfo, DeleteScheduledJobStatus, PurgeBatchProcessLogMessages,
        ''' SaveScheduledJobControl) hand plain AsyncCompletedEventArgs to their handlers. The
        ''' others build result-carrying argument types from invokeArgs.Results.
        ''' </summary>
        Public Event BankFileProcessCompleted As BankFileProcessCompletedEventHandler
        
        Public Event GetCurrentlyExecutingCompleted As GetCurrentlyExecutingCompletedEventHandler
        
        Public Event DeleteCurrentlyExecutingInfoCompleted As DeleteCurrentlyExecutingInfoCompletedEventHandler
        
        Public Event DeleteScheduledJobStatusCompleted As DeleteScheduledJobStatusCompletedEventHandler
        
        Public Event GetLastBackupDateCompleted As GetLastBackupDateCompletedEventHandler
        
        Public Event GetBatchProcessLogMessagesCompleted As GetBatchProcessLogMessagesCompletedEventHandler
        
        Public Event PurgeBatchProcessLogMessagesCompleted As PurgeBatchProcessLogMessagesCompletedEventHandler
        
        Public Event GetBatchProcessStatusCompleted As GetBatchProcessStatusCompletedEventHandler
        
        Public Event GetBankReconciliationStatusCompleted As GetBankReconciliationStatusCompletedEventHandler
        
        Public Event HasProcessScheduledCompleted As HasProcessScheduledCompletedEventHandler
        
        Public Event SaveBatchProcessLogMessageCompleted As SaveBatchProcessLogMessageCompletedEventHandler
        
        Public Event GetCurrentDBDateTimeCompleted As GetCurrentDBDateTimeCompletedEventHandler
        
        Public Event IsAnyConflictFoundCompleted As IsAnyConflictFoundCompletedEventHandler
        
        Public Event SaveMonthEndRestartCompleted As SaveMonthEndRestartCompletedEventHandler
        
        Public Event SaveScheduledJobControlCompleted As SaveScheduledJobControlCompletedEventHandler
        
        ''' <summary>
        ''' SoapDocumentMethodAttribute sets the SOAPAction and the request and response namespaces.
        ''' It also chooses literal use and wrapped parameters, so each argument becomes a child
        ''' element of a wrapper named after the operation. CompressionSoapExtensionAttribute sits
        ''' on every operation in this class. The parameter names of this synchronous method become
        ''' the XML element names.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/BankFileProcess", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BankFileProcess(ByVal stateOrItoSite As String, ByVal fileDate As Date) As String
            ' Invoke finds this proxy method by the name string to read its SOAP attributes, so
            ' the string must match the method name exactly. The array must list the site string
            ' first and the date second, as the signature does.
            Dim results() As Object = Me.Invoke("BankFileProcess", New Object() {stateOrItoSite, fileDate})
            ' Element 0 of the results array holds the deserialized return value. A SOAP fault
            ' from the server is raised by Invoke as an exception before this cast runs.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same remote call without blocking. The callback runs when the call ends, and
        ''' asyncState comes back on the IAsyncResult so the caller can match results to requests.
        ''' </summary>
        Public Function BeginBankFileProcess(ByVal stateOrItoSite As String, ByVal fileDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BankFileProcess", New Object() {stateOrItoSite, fileDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the call started by BeginBankFileProcess finishes, or returns at once if it
        ''' already has. It must receive the IAsyncResult from that Begin call. Errors from the call
        ''' are raised here rather than in Begin.
        ''' </summary>
        Public Function EndBankFileProcess(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState, so the completion event arrives
        ''' with a Nothing UserState.
        ''' </summary>
        Public Overloads Sub BankFileProcessAsync(ByVal stateOrItoSite As String, ByVal fileDate As Date)
            Me.BankFileProcessAsync(stateOrItoSite, fileDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based variant: it returns immediately, and the result arrives through
        ''' BankFileProcessCompleted on the context captured by InvokeAsync.
        ''' </summary>
        Public Overloads Sub BankFileProcessAsync(ByVal stateOrItoSite As String, ByVal fileDate As Date, ByVal userState As Object)
            ' Creates the shared completion delegate once, the first time this method runs; every
            ' later call reuses it.
            If (Me.BankFileProcessOperationCompleted Is Nothing) Then
                Me.BankFileProcessOperationCompleted = AddressOf Me.OnBankFileProcessOperationCompleted
            End If
            ' userState travels with the call into the completion arguments and is also the token
            ' that CancelAsync uses to find this call.
            Me.InvokeAsync("BankFileProcess", New Object() {stateOrItoSite, fileDate}, Me.BankFileProcessOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs that InvokeAsync builds and turns it into the
        ''' typed event for this operation.
        ''' </summary>
        Private Sub OnBankFileProcessOperationCompleted(ByVal arg As Object)
            ' Reads the event's hidden backing field, so the typed arguments are built only when
            ' at least one handler is attached.
            If (Not (Me.BankFileProcessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed on unchanged. When the call
                ' failed or was cancelled, the typed arguments carry that state, and no exception
                ' is thrown on this path.
                RaiseEvent BankFileProcessCompleted(Me, New BankFileProcessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/GetCurrentlyExecuting", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCurrentlyExecuting() As String
            ' An Object(-1) array has upper bound -1, so it is an empty array; the remote
            ' operation takes no arguments.
            Dim results() As Object = Me.Invoke("GetCurrentlyExecuting", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' No remote arguments, so only the callback and asyncState are passed to BeginInvoke.
        ''' </summary>
        Public Function BeginGetCurrentlyExecuting(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCurrentlyExecuting", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Takes the IAsyncResult from BeginGetCurrentlyExecuting and returns the first result
        ''' element as a String.
        ''' </summary>
        Public Function EndGetCurrentlyExecuting(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetCurrentlyExecutingAsync()
            Me.GetCurrentlyExecutingAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Builds the completion delegate on first use and then starts the parameterless call with
        ''' the caller's userState.
        ''' </summary>
        Public Overloads Sub GetCurrentlyExecutingAsync(ByVal userState As Object)
            If (Me.GetCurrentlyExecutingOperationCompleted Is Nothing) Then
                Me.GetCurrentlyExecutingOperationCompleted = AddressOf Me.OnGetCurrentlyExecutingOperationCompleted
            End If
            Me.InvokeAsync("GetCurrentlyExecuting", New Object(-1) {}, Me.GetCurrentlyExecutingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetCurrentlyExecutingCompleted only when a handler is attached, and passes the
        ''' raw results along for the typed arguments to expose.
        ''' </summary>
        Private Sub OnGetCurrentlyExecutingOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCurrentlyExecutingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCurrentlyExecutingCompleted(Me, New GetCurrentlyExecutingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/DeleteCurrentlyExecutingInfo", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DeleteCurrentlyExecutingInfo(ByVal batchProcessId As String)
            ' The operation returns nothing, so the array returned by Invoke is discarded.
            ' Failures still surface as exceptions from Invoke.
            Me.Invoke("DeleteCurrentlyExecutingInfo", New Object() {batchProcessId})
        End Sub
        
        Public Function BeginDeleteCurrentlyExecutingInfo(ByVal batchProcessId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteCurrentlyExecutingInfo", New Object() {batchProcessId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke is still required to finish the call and to raise any error, even though there
        ''' is no value to return.
        ''' </summary>
        Public Sub EndDeleteCurrentlyExecutingInfo(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub DeleteCurrentlyExecutingInfoAsync(ByVal batchProcessId As String)
            Me.DeleteCurrentlyExecutingInfoAsync(batchProcessId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate setup as the other Async methods; the batch process id is the only
        ''' remote argument.
        ''' </summary>
        Public Overloads Sub DeleteCurrentlyExecutingInfoAsync(ByVal batchProcessId As String, ByVal userState As Object)
            If (Me.DeleteCurrentlyExecutingInfoOperationCompleted Is Nothing) Then
                Me.DeleteCurrentlyExecutingInfoOperationCompleted = AddressOf Me.OnDeleteCurrentlyExecutingInfoOperationCompleted
            End If
            Me.InvokeAsync("DeleteCurrentlyExecutingInfo", New Object() {batchProcessId}, Me.DeleteCurrentlyExecutingInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteCurrentlyExecutingInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteCurrentlyExecutingInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' AsyncCompletedEventArgs carries only error, cancellation and user state, because
                ' this operation has no return value to expose.
                RaiseEvent DeleteCurrentlyExecutingInfoCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation lists its attributes in the opposite order from some others, with the
        ''' SOAP method attribute first; the same two attributes are applied either way.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/DeleteScheduledJobStatus", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Sub DeleteScheduledJobStatus()
            ' A parameterless remote call with no return value; only an exception from Invoke
            ' signals failure.
            Me.Invoke("DeleteScheduledJobStatus", New Object(-1) {})
        End Sub
        
        Public Function BeginDeleteScheduledJobStatus(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteScheduledJobStatus", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a call started by BeginDeleteScheduledJobStatus; exceptions from the remote
        ''' call are raised here.
        ''' </summary>
        Public Sub EndDeleteScheduledJobStatus(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub DeleteScheduledJobStatusAsync()
            Me.DeleteScheduledJobStatusAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the parameterless call without blocking; DeleteScheduledJobStatusCompleted
        ''' reports when it is done.
        ''' </summary>
        Public Overloads Sub DeleteScheduledJobStatusAsync(ByVal userState As Object)
            If (Me.DeleteScheduledJobStatusOperationCompleted Is Nothing) Then
                Me.DeleteScheduledJobStatusOperationCompleted = AddressOf Me.OnDeleteScheduledJobStatusOperationCompleted
            End If
            Me.InvokeAsync("DeleteScheduledJobStatus", New Object(-1) {}, Me.DeleteScheduledJobStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Uses plain AsyncCompletedEventArgs, because there are no results to pass on.
        ''' </summary>
        Private Sub OnDeleteScheduledJobStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteScheduledJobStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteScheduledJobStatusCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/GetLastBackupDate", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLastBackupDate() As Date
            Dim results() As Object = Me.Invoke("GetLastBackupDate", New Object(-1) {})
            ' The first element is unboxed to Date; the declared return type of the remote
            ' operation decides how the response element is deserialized.
            Return CType(results(0),Date)
        End Function
        
        Public Function BeginGetLastBackupDate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetLastBackupDate", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the Date from the finished asynchronous call and raises any remote error first.
        ''' </summary>
        Public Function EndGetLastBackupDate(ByVal asyncResult As System.IAsyncResult) As Date
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Date)
        End Function
        
        Public Overloads Sub GetLastBackupDateAsync()
            Me.GetLastBackupDateAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and reports back through GetLastBackupDateCompleted with the caller's
        ''' userState.
        ''' </summary>
        Public Overloads Sub GetLastBackupDateAsync(ByVal userState As Object)
            If (Me.GetLastBackupDateOperationCompleted Is Nothing) Then
                Me.GetLastBackupDateOperationCompleted = AddressOf Me.OnGetLastBackupDateOperationCompleted
            End If
            Me.InvokeAsync("GetLastBackupDate", New Object(-1) {}, Me.GetLastBackupDateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the results in GetLastBackupDateCompletedEventArgs only when a handler exists.
        ''' </summary>
        Private Sub OnGetLastBackupDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLastBackupDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLastBackupDateCompleted(Me, New GetLastBackupDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter names processId, fromDate and toDate become element names in the request,
        ''' so renaming them changes the message the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/GetBatchProcessLogMessages", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBatchProcessLogMessages(ByVal processId As String, ByVal fromDate As Date, ByVal toDate As Date) As String
            ' Argument order here matches the signature: process id, then the start date, then the
            ' end date.
            Dim results() As Object = Me.Invoke("GetBatchProcessLogMessages", New Object() {processId, fromDate, toDate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetBatchProcessLogMessages(ByVal processId As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBatchProcessLogMessages", New Object() {processId, fromDate, toDate}, callback, asyncState)
        End Function
        
        Public Function EndGetBatchProcessLogMessages(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, which leaves nothing for CancelAsync to tell apart from
        ''' other calls made the same way.
        ''' </summary>
        Public Overloads Sub GetBatchProcessLogMessagesAsync(ByVal processId As String, ByVal fromDate As Date, ByVal toDate As Date)
            Me.GetBatchProcessLogMessagesAsync(processId, fromDate, toDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds the completion delegate and sends the three arguments in the same order as
        ''' the synchronous call.
        ''' </summary>
        Public Overloads Sub GetBatchProcessLogMessagesAsync(ByVal processId As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            If (Me.GetBatchProcessLogMessagesOperationCompleted Is Nothing) Then
                Me.GetBatchProcessLogMessagesOperationCompleted = AddressOf Me.OnGetBatchProcessLogMessagesOperationCompleted
            End If
            Me.InvokeAsync("GetBatchProcessLogMessages", New Object() {processId, fromDate, toDate}, Me.GetBatchProcessLogMessagesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetBatchProcessLogMessagesCompleted with typed arguments built from the raw
        ''' invoke results.
        ''' </summary>
        Private Sub OnGetBatchProcessLogMessagesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBatchProcessLogMessagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBatchProcessLogMessagesCompleted(Me, New GetBatchProcessLogMessagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The last parameter is spelled todate in lower case. Because parameter names become
        ''' request element names, this spelling differs from the toDate used by
        ''' GetBatchProcessLogMessages, and changing its case changes the XML.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/PurgeBatchProcessLogMessages", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub PurgeBatchProcessLogMessages(ByVal processId As String, ByVal fromDate As Date, ByVal todate As Date)
            ' Sends the process id and the two dates in that order. Nothing is returned, so
            ' success is known only by the absence of an exception.
            Me.Invoke("PurgeBatchProcessLogMessages", New Object() {processId, fromDate, todate})
        End Sub
        
        ''' <summary>
        ''' Asynchronous start with the same three arguments; finish it with
        ''' EndPurgeBatchProcessLogMessages.
        ''' </summary>
        Public Function BeginPurgeBatchProcessLogMessages(ByVal processId As String, ByVal fromDate As Date, ByVal todate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PurgeBatchProcessLogMessages", New Object() {processId, fromDate, todate}, callback, asyncState)
        End Function
        
        Public Sub EndPurgeBatchProcessLogMessages(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub PurgeBatchProcessLogMessagesAsync(ByVal processId As String, ByVal fromDate As Date, ByVal todate As Date)
            Me.PurgeBatchProcessLogMessagesAsync(processId, fromDate, todate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the completion delegate once and then starts the call, tagged with userState.
        ''' </summary>
        Public Overloads Sub PurgeBatchProcessLogMessagesAsync(ByVal processId As String, ByVal fromDate As Date, ByVal todate As Date, ByVal userState As Object)
            If (Me.PurgeBatchProcessLogMessagesOperationCompleted Is Nothing) Then
                Me.PurgeBatchProcessLogMessagesOperationCompleted = AddressOf Me.OnPurgeBatchProcessLogMessagesOperationCompleted
            End If
            Me.InvokeAsync("PurgeBatchProcessLogMessages", New Object() {processId, fromDate, todate}, Me.PurgeBatchProcessLogMessagesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes on only error, cancellation and user state, since the operation returns nothing.
        ''' </summary>
        Private Sub OnPurgeBatchProcessLogMessagesOperationCompleted(ByVal arg As Object)
            If (Not (Me.PurgeBatchProcessLogMessagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PurgeBatchProcessLogMessagesCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A single process id is sent, and the status comes back as a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/GetBatchProcessStatus", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBatchProcessStatus(ByVal processId As String) As String
            ' The one-element array holds the process id; the response's first element is cast to
            ' String.
            Dim results() As Object = Me.Invoke("GetBatchProcessStatus", New Object() {processId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetBatchProcessStatus(ByVal processId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBatchProcessStatus", New Object() {processId}, callback, asyncState)
        End Function
        
        Public Function EndGetBatchProcessStatus(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the status call with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetBatchProcessStatusAsync(ByVal processId As String)
            Me.GetBatchProcessStatusAsync(processId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses the stored delegate after the first call and starts the request without blocking.
        ''' </summary>
        Public Overloads Sub GetBatchProcessStatusAsync(ByVal processId As String, ByVal userState As Object)
            If (Me.GetBatchProcessStatusOperationCompleted Is Nothing) Then
                Me.GetBatchProcessStatusOperationCompleted = AddressOf Me.OnGetBatchProcessStatusOperationCompleted
            End If
            Me.InvokeAsync("GetBatchProcessStatus", New Object() {processId}, Me.GetBatchProcessStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetBatchProcessStatusCompleted with GetBatchProcessStatusCompletedEventArgs when
        ''' handlers are attached.
        ''' </summary>
        Private Sub OnGetBatchProcessStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBatchProcessStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBatchProcessStatusCompleted(Me, New GetBatchProcessStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a single Date argument and returns a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/GetBankReconciliationStatus", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBankReconciliationStatus(ByVal monthEndDate As Date) As String
            ' The month-end date is boxed into the argument array as the only element.
            Dim results() As Object = Me.Invoke("GetBankReconciliationStatus", New Object() {monthEndDate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetBankReconciliationStatus(ByVal monthEndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBankReconciliationStatus", New Object() {monthEndDate}, callback, asyncState)
        End Function
        
        Public Function EndGetBankReconciliationStatus(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetBankReconciliationStatusAsync(ByVal monthEndDate As Date)
            Me.GetBankReconciliationStatusAsync(monthEndDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the completion delegate, then sends the date with the caller's userState.
        ''' </summary>
        Public Overloads Sub GetBankReconciliationStatusAsync(ByVal monthEndDate As Date, ByVal userState As Object)
            If (Me.GetBankReconciliationStatusOperationCompleted Is Nothing) Then
                Me.GetBankReconciliationStatusOperationCompleted = AddressOf Me.OnGetBankReconciliationStatusOperationCompleted
            End If
            Me.InvokeAsync("GetBankReconciliationStatus", New Object() {monthEndDate}, Me.GetBankReconciliationStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the raw results, error and cancellation state into
        ''' GetBankReconciliationStatusCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetBankReconciliationStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBankReconciliationStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBankReconciliationStatusCompleted(Me, New GetBankReconciliationStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter is named ProcessId with a capital P, unlike processId in most other
        ''' operations. That casing becomes the request element name, so it must stay as written.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/HasProcessScheduled", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HasProcessScheduled(ByVal ProcessId As String) As String
            ' Returns a String rather than a Boolean; whatever text the server sends comes back
            ' unchanged.
            Dim results() As Object = Me.Invoke("HasProcessScheduled", New Object() {ProcessId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginHasProcessScheduled(ByVal ProcessId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("HasProcessScheduled", New Object() {ProcessId}, callback, asyncState)
        End Function
        
        Public Function EndHasProcessScheduled(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub HasProcessScheduledAsync(ByVal ProcessId As String)
            Me.HasProcessScheduledAsync(ProcessId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call asynchronously, and HasProcessScheduledCompleted delivers the String
        ''' result.
        ''' </summary>
        Public Overloads Sub HasProcessScheduledAsync(ByVal ProcessId As String, ByVal userState As Object)
            If (Me.HasProcessScheduledOperationCompleted Is Nothing) Then
                Me.HasProcessScheduledOperationCompleted = AddressOf Me.OnHasProcessScheduledOperationCompleted
            End If
            Me.InvokeAsync("HasProcessScheduled", New Object() {ProcessId}, Me.HasProcessScheduledOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds HasProcessScheduledCompletedEventArgs only when at least one handler is attached.
        ''' </summary>
        Private Sub OnHasProcessScheduledOperationCompleted(ByVal arg As Object)
            If (Not (Me.HasProcessScheduledCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent HasProcessScheduledCompleted(Me, New HasProcessScheduledCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The message text comes before the process id in both the signature and the argument
        ''' array.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/SaveBatchProcessLogMessage", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveBatchProcessLogMessage(ByVal logMessage As String, ByVal processId As String) As String
            ' The argument array must keep logMessage first and processId second to match the
            ' signature and the wrapped request.
            Dim results() As Object = Me.Invoke("SaveBatchProcessLogMessage", New Object() {logMessage, processId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveBatchProcessLogMessage(ByVal logMessage As String, ByVal processId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveBatchProcessLogMessage", New Object() {logMessage, processId}, callback, asyncState)
        End Function
        
        Public Function EndSaveBatchProcessLogMessage(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveBatchProcessLogMessageAsync(ByVal logMessage As String, ByVal processId As String)
            Me.SaveBatchProcessLogMessageAsync(logMessage, processId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same order of arguments as the synchronous call, with the lazily created delegate and
        ''' the caller's userState.
        ''' </summary>
        Public Overloads Sub SaveBatchProcessLogMessageAsync(ByVal logMessage As String, ByVal processId As String, ByVal userState As Object)
            If (Me.SaveBatchProcessLogMessageOperationCompleted Is Nothing) Then
                Me.SaveBatchProcessLogMessageOperationCompleted = AddressOf Me.OnSaveBatchProcessLogMessageOperationCompleted
            End If
            Me.InvokeAsync("SaveBatchProcessLogMessage", New Object() {logMessage, processId}, Me.SaveBatchProcessLogMessageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Hands the String result to handlers through
        ''' SaveBatchProcessLogMessageCompletedEventArgs.
        ''' </summary>
        Private Sub OnSaveBatchProcessLogMessageOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveBatchProcessLogMessageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveBatchProcessLogMessageCompleted(Me, New SaveBatchProcessLogMessageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless call whose date-time value arrives as a String, not a Date, so callers
        ''' parse it themselves if they need a Date.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/GetCurrentDBDateTime", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetCurrentDBDateTime() As String
            ' Empty argument array; the first result element is cast to String.
            Dim results() As Object = Me.Invoke("GetCurrentDBDateTime", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetCurrentDBDateTime(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCurrentDBDateTime", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetCurrentDBDateTime(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetCurrentDBDateTimeAsync()
            Me.GetCurrentDBDateTimeAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the parameterless call and reports back through GetCurrentDBDateTimeCompleted.
        ''' </summary>
        Public Overloads Sub GetCurrentDBDateTimeAsync(ByVal userState As Object)
            If (Me.GetCurrentDBDateTimeOperationCompleted Is Nothing) Then
                Me.GetCurrentDBDateTimeOperationCompleted = AddressOf Me.OnGetCurrentDBDateTimeOperationCompleted
            End If
            Me.InvokeAsync("GetCurrentDBDateTime", New Object(-1) {}, Me.GetCurrentDBDateTimeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps results, error, cancellation and user state in
        ''' GetCurrentDBDateTimeCompletedEventArgs for any attached handler.
        ''' </summary>
        Private Sub OnGetCurrentDBDateTimeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCurrentDBDateTimeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCurrentDBDateTimeCompleted(Me, New GetCurrentDBDateTimeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like HasProcessScheduled, this takes a capitalised ProcessId and returns its answer as a
        ''' String.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/IsAnyConflictFound", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsAnyConflictFound(ByVal ProcessId As String) As String
            ' The single-element argument array carries ProcessId; the response element is
            ' returned as text.
            Dim results() As Object = Me.Invoke("IsAnyConflictFound", New Object() {ProcessId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginIsAnyConflictFound(ByVal ProcessId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsAnyConflictFound", New Object() {ProcessId}, callback, asyncState)
        End Function
        
        Public Function EndIsAnyConflictFound(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub IsAnyConflictFoundAsync(ByVal ProcessId As String)
            Me.IsAnyConflictFoundAsync(ProcessId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Binds OnIsAnyConflictFoundOperationCompleted once and starts the call tagged with
        ''' userState.
        ''' </summary>
        Public Overloads Sub IsAnyConflictFoundAsync(ByVal ProcessId As String, ByVal userState As Object)
            If (Me.IsAnyConflictFoundOperationCompleted Is Nothing) Then
                Me.IsAnyConflictFoundOperationCompleted = AddressOf Me.OnIsAnyConflictFoundOperationCompleted
            End If
            Me.InvokeAsync("IsAnyConflictFound", New Object() {ProcessId}, Me.IsAnyConflictFoundOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises IsAnyConflictFoundCompleted only when handlers are attached.
        ''' </summary>
        Private Sub OnIsAnyConflictFoundOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsAnyConflictFoundCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsAnyConflictFoundCompleted(Me, New IsAnyConflictFoundCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one String argument and returns the server's String reply.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/SaveMonthEndRestart", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveMonthEndRestart(ByVal monthEndRestart As String) As String
            ' The whole monthEndRestart string goes out as the only argument element.
            Dim results() As Object = Me.Invoke("SaveMonthEndRestart", New Object() {monthEndRestart})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveMonthEndRestart(ByVal monthEndRestart As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveMonthEndRestart", New Object() {monthEndRestart}, callback, asyncState)
        End Function
        
        Public Function EndSaveMonthEndRestart(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveMonthEndRestartAsync(ByVal monthEndRestart As String)
            Me.SaveMonthEndRestartAsync(monthEndRestart, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking, using the stored delegate after the first call.
        ''' </summary>
        Public Overloads Sub SaveMonthEndRestartAsync(ByVal monthEndRestart As String, ByVal userState As Object)
            If (Me.SaveMonthEndRestartOperationCompleted Is Nothing) Then
                Me.SaveMonthEndRestartOperationCompleted = AddressOf Me.OnSaveMonthEndRestartOperationCompleted
            End If
            Me.InvokeAsync("SaveMonthEndRestart", New Object() {monthEndRestart}, Me.SaveMonthEndRestartOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Delivers the reply through SaveMonthEndRestartCompletedEventArgs.
        ''' </summary>
        Private Sub OnSaveMonthEndRestartOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveMonthEndRestartCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveMonthEndRestartCompleted(Me, New SaveMonthEndRestartCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameter names processId, hasScheduled and EOMRestart become element names in the
        ''' request, so EOMRestart keeps its capitals.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/BatchProcessService/SaveScheduledJobControl", RequestNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", ResponseNamespace:="http://tempuri.org/WIC.Services/BatchProcessService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Sub SaveScheduledJobControl(ByVal processId As String, ByVal hasScheduled As Boolean, ByVal EOMRestart As Boolean)
            ' The two Boolean arguments are boxed into the array after the process id. Nothing is
            ' returned, so failure shows only as an exception.
            Me.Invoke("SaveScheduledJobControl", New Object() {processId, hasScheduled, EOMRestart})
        End Sub
        
        ''' <summary>
        ''' Asynchronous start with the same three arguments in the same order.
        ''' </summary>
        Public Function BeginSaveScheduledJobControl(ByVal processId As String, ByVal hasScheduled As Boolean, ByVal EOMRestart As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveScheduledJobControl", New Object() {processId, hasScheduled, EOMRestart}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the call begun by BeginSaveScheduledJobControl and raises any remote error.
        ''' </summary>
        Public Sub EndSaveScheduledJobControl(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub SaveScheduledJobControlAsync(ByVal processId As String, ByVal hasScheduled As Boolean, ByVal EOMRestart As Boolean)
            Me.SaveScheduledJobControlAsync(processId, hasScheduled, EOMRestart, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the completion delegate once and sends the three arguments with the caller's
        ''' userState.
        ''' </summary>
        Public Overloads Sub SaveScheduledJobControlAsync(ByVal processId As String, ByVal hasScheduled As Boolean, ByVal EOMRestart As Boolean, ByVal userState As Object)
            If (Me.SaveScheduledJobControlOperationCompleted Is Nothing) Then
                Me.SaveScheduledJobControlOperationCompleted = AddressOf Me.OnSaveScheduledJobControlOperationCompleted
            End If
            Me.InvokeAsync("SaveScheduledJobControl", New Object() {processId, hasScheduled, EOMRestart}, Me.SaveScheduledJobControlOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Uses plain AsyncCompletedEventArgs, because there is no result to pass on.
        ''' </summary>
        Private Sub OnSaveScheduledJobControlOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveScheduledJobControlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveScheduledJobControlCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base method with a pass-through so it can be called on this type. It cancels
        ''' a pending XAsync call started with the same userState object, and that call's completion
        ''' then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for a URL whose host is localhost and whose port is 1024 or higher.
        ''' Only the constructor and the Url setter use it, to decide how default credentials are
        ''' handled.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing or empty URL returns False before any parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' System.Uri throws UriFormatException for relative or malformed strings, and the
            ' exception leaves this method uncaught.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Example: localhost on port 8080 gives True, and so does LOCALHOST on port 5000,
            ' because the comparison ignores case. An http URL on localhost with no port gives
            ' port 80 and so False. A loopback IP address or a machine name gives False on any
            ' port, because the host is compared as text.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every URL that fails the host or port test ends here.
            Return false
        End Function
    End Class
    
End Namespace
