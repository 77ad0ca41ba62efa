' Client proxy methods for the case-load operations of a SOAP participant service: agency and
' clinic case loads, case-load list items, the client summary by service type, and the completion
' path for delayed blood-work list items. Each operation can be called in three ways: blocking
' through Invoke, Begin/End pairs through BeginInvoke and EndInvoke, or event-based through
' InvokeAsync. In the event-based way, a per-operation callback delegate is created lazily and
' reused, and a private handler turns the framework's InvokeCompletedEventArgs into a typed
' CompletedEventArgs and raises the matching event. The CompletedEventArgs classes below keep the
' raw results array, and their Result property rethrows a stored error or cancellation before
' casting element 0. The conditional-compilation constant monitorTime is set to True for this file
' only.
#Const monitorTime = True

Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel


Imports Wic


Namespace ParticipantServices

    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Event-based start for GetDelayedBloodWorkListItems. The agency id and clinic id array
        ''' are packed in declared parameter order, and the typed result arrives later through
        ''' OnGetDelayedBloodWorkListItemsOperationCompleted.
        ''' </summary>
        Public Overloads Sub GetDelayedBloodWorkListItemsAsync(ByVal selectedAgencyId As String, ByVal selectedClinicIds() As String, ByVal userState As Object)
            ' The completion delegate is built only on the first call and kept in a field, so
            ' later calls on the same proxy instance reuse one delegate instead of allocating a
            ' new one each time.
            If (Me.GetDelayedBloodWorkListItemsOperationCompleted Is Nothing) Then
                Me.GetDelayedBloodWorkListItemsOperationCompleted = AddressOf Me.OnGetDelayedBloodWorkListItemsOperationCompleted
            End If
            ' InvokeAsync returns at once. The base class captures an AsyncOperation for userState
            ' and later posts the completion to the delegate through that operation's
            ' synchronization context, which is the UI thread when the call starts on one.
            Me.InvokeAsync("GetDelayedBloodWorkListItems", New Object() {selectedAgencyId, selectedClinicIds}, Me.GetDelayedBloodWorkListItemsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Completion callback for the delayed blood-work call. The arg parameter is the
        ''' InvokeCompletedEventArgs that InvokeAsync built, holding the results array, any error,
        ''' the cancelled flag and the caller's userState.
        ''' </summary>
        Private Sub OnGetDelayedBloodWorkListItemsOperationCompleted(ByVal arg As Object)
            ' GetDelayedBloodWorkListItemsCompletedEvent is the hidden backing field that Visual
            ' Basic generates for the event. When nobody has subscribed, no event args are built
            ' and the result is discarded.
            If (Not (Me.GetDelayedBloodWorkListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through unchanged. A subscriber that reads Result
                ' on a failed or cancelled call gets an exception instead of a value, so
                ' subscribers should check Error first.
                RaiseEvent GetDelayedBloodWorkListItemsCompleted(Me, New GetDelayedBloodWorkListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Document/literal wrapped binding: the request becomes one wrapper element whose children
        ''' are named after the parameters. Renaming a parameter here therefore changes the wire
        ''' format and must stay in step with the service. The SOAP action and namespaces must match
        ''' the service contract exactly.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetClientSummaryByServiceType", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetClientSummaryByServiceType(ByVal selectedAgencyId As String, ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date) As String
            ' Invoke blocks until the response arrives. It finds the SOAP metadata by the method
            ' name string, so the string must equal this method's own name. The Date values are
            ' serialized by XmlSerializer, and a SOAP fault comes back as a SoapException.
            Dim results() As Object = Me.Invoke("GetClientSummaryByServiceType", New Object() {selectedAgencyId, selectedClinicIds, fromDate, toDate})
            ' Element 0 of the results array is the web method's return value. Any out or ByRef
            ' values would follow at 1 and up.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Asynchronous-pattern start for the client summary. The callback runs on a worker thread,
        ''' not a captured context, and asyncState comes back as IAsyncResult.AsyncState.
        ''' </summary>
        Public Function BeginGetClientSummaryByServiceType(ByVal selectedAgencyId As String, ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetClientSummaryByServiceType", New Object() {selectedAgencyId, selectedClinicIds, fromDate, toDate}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Must receive the IAsyncResult from the matching Begin call. It blocks if the call has
        ''' not finished, and it rethrows any fault raised while the call ran.
        ''' </summary>
        Public Function EndGetClientSummaryByServiceType(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Convenience overload that passes Nothing as userState. With no distinct state object,
        ''' this call cannot be singled out later through CancelAsync.
        ''' </summary>
        Public Overloads Sub GetClientSummaryByServiceTypeAsync(ByVal selectedAgencyId As String, ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date)
            Me.GetClientSummaryByServiceTypeAsync(selectedAgencyId, selectedClinicIds, fromDate, toDate, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based start for the client summary. The date range and clinic ids are sent as
        ''' given; no check is made here that fromDate precedes toDate.
        ''' </summary>
        Public Overloads Sub GetClientSummaryByServiceTypeAsync(ByVal selectedAgencyId As String, ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            If (Me.GetClientSummaryByServiceTypeOperationCompleted Is Nothing) Then
                Me.GetClientSummaryByServiceTypeOperationCompleted = AddressOf Me.OnGetClientSummaryByServiceTypeOperationCompleted
            End If
            ' The four arguments must keep the order of the parameters in the synchronous
            ' GetClientSummaryByServiceType signature, because the serializer maps array positions
            ' to those parameters.
            Me.InvokeAsync("GetClientSummaryByServiceType", New Object() {selectedAgencyId, selectedClinicIds, fromDate, toDate}, Me.GetClientSummaryByServiceTypeOperationCompleted, userState)
        End Sub

        Private Sub OnGetClientSummaryByServiceTypeOperationCompleted(ByVal arg As Object)
            ' Same subscriber check as the other handlers, against the backing field of
            ' GetClientSummaryByServiceTypeCompleted.
            If (Not (Me.GetClientSummaryByServiceTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The summary text stays inside results until a subscriber reads Result on
                ' GetClientSummaryByServiceTypeCompletedEventArgs.
                RaiseEvent GetClientSummaryByServiceTypeCompleted(Me, New GetClientSummaryByServiceTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The attribute order differs from the other methods, but attribute order has no effect.
        ''' The binding is the same document/literal wrapped form, with a single AgencyCaseLoad
        ''' element in the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveAgencyCaseLoad", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveAgencyCaseLoad(ByVal AgencyCaseLoad As String) As Object
            ' The case-load payload is sent as one string element. Its format is whatever the
            ' service expects; nothing is validated on the client.
            Dim results() As Object = Me.Invoke("SaveAgencyCaseLoad", New Object() {AgencyCaseLoad})
            ' The return type is Object, so the cast does no conversion. The caller receives
            ' whatever XmlSerializer produced for the response element, which may be Nothing.
            Return CType(results(0), Object)
        End Function

        ''' <summary>
        ''' Begin half of the save. The string payload is captured in the argument array at call
        ''' time, so changing the caller's variable afterwards has no effect on the request.
        ''' </summary>
        Public Function BeginSaveAgencyCaseLoad(ByVal AgencyCaseLoad As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveAgencyCaseLoad", New Object() {AgencyCaseLoad}, callback, asyncState)
        End Function

        ''' <summary>
        ''' The result stays typed as Object here too, so callers must cast it themselves.
        ''' </summary>
        Public Function EndSaveAgencyCaseLoad(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Object)
        End Function

        ''' <summary>
        ''' Saves with no userState. This is fine for a single outstanding save, but a caller
        ''' needing to tell overlapping saves apart should pass its own state object.
        ''' </summary>
        Public Overloads Sub SaveAgencyCaseLoadAsync(ByVal AgencyCaseLoad As String)
            Me.SaveAgencyCaseLoadAsync(AgencyCaseLoad, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based save. The completion reaches OnSaveAgencyCaseLoadOperationCompleted through
        ''' the same lazily created delegate pattern.
        ''' </summary>
        Public Overloads Sub SaveAgencyCaseLoadAsync(ByVal AgencyCaseLoad As String, ByVal userState As Object)
            If (Me.SaveAgencyCaseLoadOperationCompleted Is Nothing) Then
                Me.SaveAgencyCaseLoadOperationCompleted = AddressOf Me.OnSaveAgencyCaseLoadOperationCompleted
            End If
            Me.InvokeAsync("SaveAgencyCaseLoad", New Object() {AgencyCaseLoad}, Me.SaveAgencyCaseLoadOperationCompleted, userState)
        End Sub

        Private Sub OnSaveAgencyCaseLoadOperationCompleted(ByVal arg As Object)
            ' No SaveAgencyCaseLoadCompleted subscribers means the outcome, including any error,
            ' is silently dropped.
            If (Not (Me.SaveAgencyCaseLoadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args wrap the raw results. Their Result will throw if the save failed,
                ' so handlers should check e.Error first.
                RaiseEvent SaveAgencyCaseLoadCompleted(Me, New SaveAgencyCaseLoadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Reads the case load for one agency as a string. The request and response elements live
        ''' in the same namespace as the other operations.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAgencyCaseLoad", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAgencyCaseLoad(ByVal AgencyId As String) As String
            ' Only the agency id is sent. An id of Nothing is serialized by XmlSerializer rather
            ' than rejected here.
            Dim results() As Object = Me.Invoke("GetAgencyCaseLoad", New Object() {AgencyId})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The Begin/End pair for the agency case load mirrors the synchronous call, with the
        ''' callback and asyncState handed straight to BeginInvoke.
        ''' </summary>
        Public Function BeginGetAgencyCaseLoad(ByVal AgencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAgencyCaseLoad", New Object() {AgencyId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Casts element 0 to String. A response of another type would raise InvalidCastException
        ''' here instead of inside the service call.
        ''' </summary>
        Public Function EndGetAgencyCaseLoad(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards to the two-argument overload with a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetAgencyCaseLoadAsync(ByVal AgencyId As String)
            Me.GetAgencyCaseLoadAsync(AgencyId, Nothing)
        End Sub

        Public Overloads Sub GetAgencyCaseLoadAsync(ByVal AgencyId As String, ByVal userState As Object)
            ' Lazily binds the GetAgencyCaseLoad completion delegate, just as the other operations
            ' do for their own fields.
            If (Me.GetAgencyCaseLoadOperationCompleted Is Nothing) Then
                Me.GetAgencyCaseLoadOperationCompleted = AddressOf Me.OnGetAgencyCaseLoadOperationCompleted
            End If
            ' The operation name string ties this call to GetAgencyCaseLoad's SOAP metadata, so a
            ' typo would fail only at run time.
            Me.InvokeAsync("GetAgencyCaseLoad", New Object() {AgencyId}, Me.GetAgencyCaseLoadOperationCompleted, userState)
        End Sub

        Private Sub OnGetAgencyCaseLoadOperationCompleted(ByVal arg As Object)
            ' Checks the backing field of GetAgencyCaseLoadCompleted before doing any work.
            If (Not (Me.GetAgencyCaseLoadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAgencyCaseLoadCompleted(Me, New GetAgencyCaseLoadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Returns list items of an agency's case load as one string. The agency-level and
        ''' clinic-level list calls are separate web methods.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAgencyCaseLoadListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAgencyCaseLoadListItems(ByVal AgencyId As String) As String
            ' Blocking call with the agency id as the only wrapped parameter.
            Dim results() As Object = Me.Invoke("GetAgencyCaseLoadListItems", New Object() {AgencyId})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The asyncState passed here is not userState for CancelAsync; only the event-based
        ''' overloads register a cancellable userState.
        ''' </summary>
        Public Function BeginGetAgencyCaseLoadListItems(ByVal AgencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAgencyCaseLoadListItems", New Object() {AgencyId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Ends the list-items call and casts the single return value to String.
        ''' </summary>
        Public Function EndGetAgencyCaseLoadListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' userState defaults to Nothing.
        ''' </summary>
        Public Overloads Sub GetAgencyCaseLoadListItemsAsync(ByVal AgencyId As String)
            Me.GetAgencyCaseLoadListItemsAsync(AgencyId, Nothing)
        End Sub

        Public Overloads Sub GetAgencyCaseLoadListItemsAsync(ByVal AgencyId As String, ByVal userState As Object)
            ' The delegate field for this operation is separate from the others, so each
            ' operation's completions reach only its own handler.
            If (Me.GetAgencyCaseLoadListItemsOperationCompleted Is Nothing) Then
                Me.GetAgencyCaseLoadListItemsOperationCompleted = AddressOf Me.OnGetAgencyCaseLoadListItemsOperationCompleted
            End If
            ' Event-based start for the agency list items.
            Me.InvokeAsync("GetAgencyCaseLoadListItems", New Object() {AgencyId}, Me.GetAgencyCaseLoadListItemsOperationCompleted, userState)
        End Sub

        Private Sub OnGetAgencyCaseLoadListItemsOperationCompleted(ByVal arg As Object)
            ' Handler guard for GetAgencyCaseLoadListItemsCompleted subscribers.
            If (Not (Me.GetAgencyCaseLoadListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAgencyCaseLoadListItemsCompleted(Me, New GetAgencyCaseLoadListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Clinic-level list items need both the clinic id and its agency id.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetClinicCaseLoadListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetClinicCaseLoadListItems(ByVal ClinicId As String, ByVal AgencyId As String) As String
            ' The array order, ClinicId then AgencyId, must match the declared parameter order,
            ' not the reverse order used in the agency-first methods above.
            Dim results() As Object = Me.Invoke("GetClinicCaseLoadListItems", New Object() {ClinicId, AgencyId})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Begin form for the clinic list items. Its arguments are in the same clinic-then-agency
        ''' order.
        ''' </summary>
        Public Function BeginGetClinicCaseLoadListItems(ByVal ClinicId As String, ByVal AgencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetClinicCaseLoadListItems", New Object() {ClinicId, AgencyId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Blocks until the clinic list call finishes, then returns its string result.
        ''' </summary>
        Public Function EndGetClinicCaseLoadListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' No-state overload for the clinic list items.
        ''' </summary>
        Public Overloads Sub GetClinicCaseLoadListItemsAsync(ByVal ClinicId As String, ByVal AgencyId As String)
            Me.GetClinicCaseLoadListItemsAsync(ClinicId, AgencyId, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based clinic list call. Concurrent calls should each pass a different userState so
        ''' their completions can be told apart.
        ''' </summary>
        Public Overloads Sub GetClinicCaseLoadListItemsAsync(ByVal ClinicId As String, ByVal AgencyId As String, ByVal userState As Object)
            If (Me.GetClinicCaseLoadListItemsOperationCompleted Is Nothing) Then
                Me.GetClinicCaseLoadListItemsOperationCompleted = AddressOf Me.OnGetClinicCaseLoadListItemsOperationCompleted
            End If
            Me.InvokeAsync("GetClinicCaseLoadListItems", New Object() {ClinicId, AgencyId}, Me.GetClinicCaseLoadListItemsOperationCompleted, userState)
        End Sub

        Private Sub OnGetClinicCaseLoadListItemsOperationCompleted(ByVal arg As Object)
            ' Guard on the backing field of GetClinicCaseLoadListItemsCompleted.
            If (Not (Me.GetClinicCaseLoadListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetClinicCaseLoadListItemsCompleted(Me, New GetClinicCaseLoadListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Shadows the base CancelAsync and forwards to it. The base looks up a pending InvokeAsync
        ''' call by this same userState object and, if it finds one, completes it with Cancelled set
        ''' to True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Reports whether a URL points at a local development server: host "localhost" in any
        ''' letter case, on port 1024 or above. For example, a localhost URL on port 8080 gives
        ''' True, while the same host on HTTP's default port 80 gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or an empty string yields False before any parsing is tried.
            If ((url Is Nothing) _
                        OrElse (url Is String.Empty)) Then
                Return False
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed URL
            ' instead of returning False.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Uri.Port reports the scheme default when no port is written, so a localhost URL
            ' without a port (80 for http, 443 for https) fails the 1024 test.
            If ((wsUri.Port >= 1024) _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return True
            End If
            Return False
        End Function

    End Class

    ''' <summary>
    ''' Typed completion args for SaveApprovalExternalUpdates. Like every args class below, it
    ''' derives from AsyncCompletedEventArgs, which carries Error, Cancelled and UserState.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class SaveApprovalExternalUpdatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the whole results array from the call. Only element 0 is ever read.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in this assembly, such as the proxy's completion handlers, can
        ''' build these args.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Result is the string returned by the web method.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Throws InvalidOperationException if the call was cancelled, or a
                ' TargetInvocationException wrapping Error if it failed, so a failed call never
                ' yields a value.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion args for RejectExternalUpdates, with a String result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RejectExternalUpdatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Stores the results array by reference, without copying it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Read after checking Error to avoid the rethrow.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion args for IsExternalSystemAvailable. Despite the name, the result is typed String,
    ''' not Boolean.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class IsExternalSystemAvailableCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Error, cancelled flag and userState go to the base class; only the results are kept
        ''' here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' The check runs on every read, so repeated reads of a failed result throw each
                ' time.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion args for CompileListOfParticipantsWithoutExternalID, with one String result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class CompileListOfParticipantsWithoutExternalIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Casts element 0 to String; a Nothing element returns Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion args for SaveExternalID, for a single identifier.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class SaveExternalIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The String returned by the save.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion args for SaveExternalIDs, the plural save, also returning String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class SaveExternalIDsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' An empty results array would make the index throw IndexOutOfRangeException after the
        ''' error check passes.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion args for GetMaterial.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetMaterialCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The material data as a String.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion args for GetMaterialNameByID.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetMaterialNameByIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The name string returned by the lookup.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion args for GetMaterialIDByName, the reverse lookup.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetMaterialIDByNameCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Even the identifier comes back typed as String.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion args for SaveMaterial. Unlike most classes here, its result is a DataSet.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class SaveMaterialCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The DataSet that XmlSerializer deserialized from the response. Casting a non-DataSet
        ''' element raises InvalidCastException.
        ''' </summary>
        Public ReadOnly Property Result() As DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion args for GetMaterialContact.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetMaterialContactCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The contact data as a String.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion args for GetMaterialContactByStatewicid, keyed as its name spells it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetMaterialContactByStatewicidCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The contact data found for that id, as a String.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion args for SaveMaterialContact.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class SaveMaterialContactCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The String returned after saving the contact.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion args for GetAdjunctiveEligibility.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetAdjunctiveEligibilityCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The eligibility data as a String.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion args for SaveAdjunctiveEligibility, which, like SaveMaterial, returns a DataSet.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class SaveAdjunctiveEligibilityCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The returned DataSet, available only when neither Error nor Cancelled is set.
        ''' </summary>
        Public ReadOnly Property Result() As DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion args for GetAdjunctiveEligibilityContact.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetAdjunctiveEligibilityContactCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The contact data as a String.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion args for GetAdjEligContactByStateWicID, the id-keyed variant of the previous
    ''' class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetAdjEligContactByStateWicIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Same check-then-cast pattern: the stored error is rethrown first, then element 0 is
        ''' returned as a String.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

End Namespace
