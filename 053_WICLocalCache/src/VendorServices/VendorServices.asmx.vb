' Client-side SOAP proxy for vendor, fine and violation operations. Each operation can be called
' in up to three ways: a blocking method, a Begin/End pair, or an XxxAsync method that later
' raises an XxxCompleted event. Each way hands the operation name and an ordered argument array to
' the SoapHttpClientProtocol base class. The base class sends a wrapped literal SOAP request and
' returns the reply as an object array whose first element is the return value. The event-based
' path keeps one cached completion delegate per operation. Each OnXxxOperationCompleted method
' turns the base class's InvokeCompletedEventArgs into that operation's own event args.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Data

Namespace VendorServices
Partial Public Class VendorServices
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    ''' <summary>
    ''' Starts SaveRecission without blocking and returns the IAsyncResult the caller must later
    ''' pass to EndSaveRecission on this same proxy instance. The callback runs when the reply
    ''' arrives, and asyncState comes back as IAsyncResult.AsyncState.
    ''' </summary>
    Public Function BeginSaveRecission(ByVal StartDate As Date, ByVal ParentId As Int32, ByVal IsEvent As Boolean, ByVal RescnXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The base class serializes arguments by position, so the array order StartDate, ParentId,
        ' IsEvent, RescnXml must match the parameter order of the attributed proxy method named
        ' "SaveRecission". The name string must match that method's name exactly.
        Return Me.BeginInvoke("SaveRecission", New Object() {StartDate, ParentId, IsEvent, RescnXml}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Blocks until the call begun by BeginSaveRecission has finished, then returns the server's
    ''' string reply. A SOAP fault or transport error from that call is thrown here, not from the
    ''' Begin method.
    ''' </summary>
    Public Function EndSaveRecission(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Element 0 of the result array is the return value, and any out parameters would follow
        ' it. A null reply comes back as Nothing, and a value that is not a string makes CType
        ' throw.
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Convenience overload that passes Nothing as userState, so its completion event carries no
    ''' state to tell this call apart from other calls made the same way.
    ''' </summary>
    Public Overloads Sub SaveRecissionAsync(ByVal StartDate As Date, ByVal ParentId As Int32, ByVal IsEvent As Boolean, ByVal RescnXml As String)
        Me.SaveRecissionAsync(StartDate, ParentId, IsEvent, RescnXml, Nothing)
    End Sub

    ''' <summary>
    ''' Returns at once and reports through the SaveRecissionCompleted event. userState is echoed in
    ''' the event args and is the key HttpWebClientProtocol.CancelAsync takes to cancel this
    ''' particular call.
    ''' </summary>
    Public Overloads Sub SaveRecissionAsync(ByVal StartDate As Date, ByVal ParentId As Int32, ByVal IsEvent As Boolean, ByVal RescnXml As String, ByVal userState As Object)
        ' The completion delegate is created on first use and kept in the field, so later calls on
        ' this proxy instance reuse one SendOrPostCallback instead of building a new one each
        ' time.
        If (Me.SaveRecissionOperationCompleted Is Nothing) Then
            Me.SaveRecissionOperationCompleted = AddressOf Me.OnSaveRecissionOperationCompleted
        End If
        ' InvokeAsync captures the caller's synchronization context through AsyncOperationManager,
        ' so a call started on a UI thread delivers its completion back on that thread.
        Me.InvokeAsync("SaveRecission", New Object() {StartDate, ParentId, IsEvent, RescnXml}, Me.SaveRecissionOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Receives the base class's completion notification as a plain Object, which is then cast to
    ''' InvokeCompletedEventArgs to reach the outcome of the call.
    ''' </summary>
    Private Sub OnSaveRecissionOperationCompleted(ByVal arg As Object)
        ' SaveRecissionCompletedEvent is the backing field VB generates for the
        ' SaveRecissionCompleted event. When no handler is attached, no args are built and the
        ' result, including any error, is discarded without notice.
        If (Not (Me.SaveRecissionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are copied unchanged into the
            ' operation-specific args. When Error is set or Cancelled is True, the reply in
            ' Results is not meaningful to handlers.
            RaiseEvent SaveRecissionCompleted(Me, New SaveRecissionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' The SOAP action and the request and response namespaces must match what the service
    ''' publishes. Literal use with Wrapped style places VendorID and FineID as child elements of a
    ''' single wrapper element for the operation. This same attribute block, including
    ''' CompressionSoapExtensionAttribute, is repeated on every blocking method below, so a binding
    ''' change must be made on each one.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetSavedMonitoringEventsWithUnA" & _
        "ssessedViolations", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
     CompressionSoapExtensionAttribute()> _
    Public Function GetSavedMonitoringEventsWithUnAssessedViolations(ByVal VendorID As String, ByVal FineID As Int32) As System.Data.DataSet
        ' Blocking call that holds the calling thread for the whole round trip and throws on a
        ' SOAP fault. For example, VendorID "V1" with FineID 42 is sent as the array {"V1", 42},
        ' in declared order.
        Dim results() As Object = Me.Invoke("GetSavedMonitoringEventsWithUnAssessedViolations", New Object() {VendorID, FineID})
        ' The DataSet is rebuilt from the response XML on each call, so every call returns a new
        ' object, and edits to it change nothing on the server by themselves.
        Return CType(results(0), System.Data.DataSet)
    End Function

    ''' <summary>
    ''' Takes the same two arguments as the blocking call. This name string is matched against the
    ''' attributed method above, so renaming that method without changing the string breaks the
    ''' blocking, Begin/End and event-based calls alike.
    ''' </summary>
    Public Function BeginGetSavedMonitoringEventsWithUnAssessedViolations(ByVal VendorID As String, ByVal FineID As Int32, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetSavedMonitoringEventsWithUnAssessedViolations", New Object() {VendorID, FineID}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Waits for the begun call if it is still running, then returns its DataSet or rethrows the
    ''' fault it produced.
    ''' </summary>
    Public Function EndGetSavedMonitoringEventsWithUnAssessedViolations(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), System.Data.DataSet)
    End Function

    ''' <summary>
    ''' Passes Nothing as userState, so CancelAsync cannot single out this call by state.
    ''' </summary>
    Public Overloads Sub GetSavedMonitoringEventsWithUnAssessedViolationsAsync(ByVal VendorID As String, ByVal FineID As Int32)
        Me.GetSavedMonitoringEventsWithUnAssessedViolationsAsync(VendorID, FineID, Nothing)
    End Sub

    ''' <summary>
    ''' Event-based variant: the cached delegate below routes completion to
    ''' OnGetSavedMonitoringEventsWithUnAssessedViolationsOperationCompleted, which raises the
    ''' matching Completed event.
    ''' </summary>
    Public Overloads Sub GetSavedMonitoringEventsWithUnAssessedViolationsAsync(ByVal VendorID As String, ByVal FineID As Int32, ByVal userState As Object)
        If (Me.GetSavedMonitoringEventsWithUnAssessedViolationsOperationCompleted Is Nothing) Then
            Me.GetSavedMonitoringEventsWithUnAssessedViolationsOperationCompleted = AddressOf Me.OnGetSavedMonitoringEventsWithUnAssessedViolationsOperationCompleted
        End If
        ' The argument array here must stay identical in order and types to the one in the
        ' blocking and Begin methods. All three feed the same serialized operation.
        Me.InvokeAsync("GetSavedMonitoringEventsWithUnAssessedViolations", New Object() {VendorID, FineID}, Me.GetSavedMonitoringEventsWithUnAssessedViolationsOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Converts the base notification into
    ''' GetSavedMonitoringEventsWithUnAssessedViolationsCompletedEventArgs, but only when a handler
    ''' is listening.
    ''' </summary>
    Private Sub OnGetSavedMonitoringEventsWithUnAssessedViolationsOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetSavedMonitoringEventsWithUnAssessedViolationsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetSavedMonitoringEventsWithUnAssessedViolationsCompleted(Me, New GetSavedMonitoringEventsWithUnAssessedViolationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Carries the same binding as the other operations, but this request sends four wrapped
    ''' elements: VendorID, VisitIDs, ContractStart and ContractEnd.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolationsAssociatedMonitoringEv" & _
        "ents", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
     CompressionSoapExtensionAttribute()> _
    Public Function GetViolationsAssociatedMonitoringEvents(ByVal VendorID As String, ByVal VisitIDs As String, ByVal ContractStart As Date, ByVal ContractEnd As Date) As System.Data.DataSet
        ' VisitIDs travels as one string, so any list it carries is packed by the caller, and the
        ' proxy sends it without checking or splitting it. ContractStart and ContractEnd are
        ' serialized as SOAP dateTime values.
        Dim results() As Object = Me.Invoke("GetViolationsAssociatedMonitoringEvents", New Object() {VendorID, VisitIDs, ContractStart, ContractEnd})
        ' A reply whose first element is not a DataSet makes CType throw InvalidCastException
        ' rather than return Nothing.
        Return CType(results(0), System.Data.DataSet)
    End Function

    ''' <summary>
    ''' The arguments go in the same positional order as the blocking call, followed by the standard
    ''' callback and state pair of the Begin/End pattern.
    ''' </summary>
    Public Function BeginGetViolationsAssociatedMonitoringEvents(ByVal VendorID As String, ByVal VisitIDs As String, ByVal ContractStart As Date, ByVal ContractEnd As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetViolationsAssociatedMonitoringEvents", New Object() {VendorID, VisitIDs, ContractStart, ContractEnd}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Must be given the IAsyncResult returned by BeginGetViolationsAssociatedMonitoringEvents on
    ''' this instance. The DataSet is read from element 0 once that call completes.
    ''' </summary>
    Public Function EndGetViolationsAssociatedMonitoringEvents(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), System.Data.DataSet)
    End Function

    Public Overloads Sub GetViolationsAssociatedMonitoringEventsAsync(ByVal VendorID As String, ByVal VisitIDs As String, ByVal ContractStart As Date, ByVal ContractEnd As Date)
        Me.GetViolationsAssociatedMonitoringEventsAsync(VendorID, VisitIDs, ContractStart, ContractEnd, Nothing)
    End Sub

    ''' <summary>
    ''' Returns immediately. The outcome arrives through
    ''' GetViolationsAssociatedMonitoringEventsCompleted, with userState handed back in the event
    ''' args.
    ''' </summary>
    Public Overloads Sub GetViolationsAssociatedMonitoringEventsAsync(ByVal VendorID As String, ByVal VisitIDs As String, ByVal ContractStart As Date, ByVal ContractEnd As Date, ByVal userState As Object)
        If (Me.GetViolationsAssociatedMonitoringEventsOperationCompleted Is Nothing) Then
            Me.GetViolationsAssociatedMonitoringEventsOperationCompleted = AddressOf Me.OnGetViolationsAssociatedMonitoringEventsOperationCompleted
        End If
        ' The first call on an instance fills the completion field just above. This line then
        ' queues the request, and the base class later posts the result to that delegate.
        Me.InvokeAsync("GetViolationsAssociatedMonitoringEvents", New Object() {VendorID, VisitIDs, ContractStart, ContractEnd}, Me.GetViolationsAssociatedMonitoringEventsOperationCompleted, userState)
    End Sub

    Private Sub OnGetViolationsAssociatedMonitoringEventsOperationCompleted(ByVal arg As Object)
        ' With no subscriber, the completed call is dropped here, so an error raised by the
        ' service is never seen by the caller.
        If (Not (Me.GetViolationsAssociatedMonitoringEventsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetViolationsAssociatedMonitoringEventsCompleted(Me, New GetViolationsAssociatedMonitoringEventsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Same wrapped literal binding. Here the second element is the integer ParentID rather than a
    ''' string list.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetMonitoringEventsWithViolations", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
     CompressionSoapExtensionAttribute()> _
    Public Function GetMonitoringEventsWithViolations(ByVal VendorID As String, ByVal ParentID As Int32, ByVal ContractStart As Date, ByVal ContractEnd As Date) As System.Data.DataSet
        ' The array {VendorID, ParentID, ContractStart, ContractEnd} must keep this order.
        ' Swapping the two dates, for example, would send the range reversed with no error raised
        ' by the proxy.
        Dim results() As Object = Me.Invoke("GetMonitoringEventsWithViolations", New Object() {VendorID, ParentID, ContractStart, ContractEnd})
        Return CType(results(0), System.Data.DataSet)
    End Function

    ''' <summary>
    ''' Begin/End form of the call above. The callback may run on a thread-pool thread, so UI work
    ''' inside it needs marshalling.
    ''' </summary>
    Public Function BeginGetMonitoringEventsWithViolations(ByVal VendorID As String, ByVal ParentID As Int32, ByVal ContractStart As Date, ByVal ContractEnd As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetMonitoringEventsWithViolations", New Object() {VendorID, ParentID, ContractStart, ContractEnd}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Rethrows any exception from the call and otherwise casts element 0 of the reply to DataSet.
    ''' </summary>
    Public Function EndGetMonitoringEventsWithViolations(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), System.Data.DataSet)
    End Function

    Public Overloads Sub GetMonitoringEventsWithViolationsAsync(ByVal VendorID As String, ByVal ParentID As Int32, ByVal ContractStart As Date, ByVal ContractEnd As Date)
        Me.GetMonitoringEventsWithViolationsAsync(VendorID, ParentID, ContractStart, ContractEnd, Nothing)
    End Sub

    ''' <summary>
    ''' userState must be kept by the caller if it wants to cancel this call through CancelAsync or
    ''' recognise it in the Completed handler.
    ''' </summary>
    Public Overloads Sub GetMonitoringEventsWithViolationsAsync(ByVal VendorID As String, ByVal ParentID As Int32, ByVal ContractStart As Date, ByVal ContractEnd As Date, ByVal userState As Object)
        If (Me.GetMonitoringEventsWithViolationsOperationCompleted Is Nothing) Then
            Me.GetMonitoringEventsWithViolationsOperationCompleted = AddressOf Me.OnGetMonitoringEventsWithViolationsOperationCompleted
        End If
        ' Queues the call and returns at once. The argument order mirrors the blocking method.
        Me.InvokeAsync("GetMonitoringEventsWithViolations", New Object() {VendorID, ParentID, ContractStart, ContractEnd}, Me.GetMonitoringEventsWithViolationsOperationCompleted, userState)
    End Sub

    Private Sub OnGetMonitoringEventsWithViolationsOperationCompleted(ByVal arg As Object)
        ' Builds the completion event args only when GetViolationsSummaryByClass... handlers
        ' exist.
        If (Not (Me.GetMonitoringEventsWithViolationsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetMonitoringEventsWithViolationsCompleted(Me, New GetMonitoringEventsWithViolationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Three-element wrapped request: a vendor identifier and a contract date range, with no visit
    ''' or parent key.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolationSummaryByClass", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
     CompressionSoapExtensionAttribute()> _
    Public Function GetViolationSummaryByClass(ByVal VendorID As String, ByVal ContractStart As Date, ByVal ContractEnd As Date) As System.Data.DataSet
        ' For a range given as ContractStart and ContractEnd, both dates are passed in that order,
        ' and the proxy sends them as given without checking that start precedes end.
        Dim results() As Object = Me.Invoke("GetViolationSummaryByClass", New Object() {VendorID, ContractStart, ContractEnd})
        Return CType(results(0), System.Data.DataSet)
    End Function

    ''' <summary>
    ''' Starts GetViolationSummaryByClass without blocking. The state object comes back through
    ''' IAsyncResult.AsyncState in the callback.
    ''' </summary>
    Public Function BeginGetViolationSummaryByClass(ByVal VendorID As String, ByVal ContractStart As Date, ByVal ContractEnd As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetViolationSummaryByClass", New Object() {VendorID, ContractStart, ContractEnd}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Completes the begun call, blocking if needed, and returns the summary DataSet from element
    ''' 0.
    ''' </summary>
    Public Function EndGetViolationSummaryByClass(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), System.Data.DataSet)
    End Function

    Public Overloads Sub GetViolationSummaryByClassAsync(ByVal VendorID As String, ByVal ContractStart As Date, ByVal ContractEnd As Date)
        Me.GetViolationSummaryByClassAsync(VendorID, ContractStart, ContractEnd, Nothing)
    End Sub

    ''' <summary>
    ''' On the first call, the delegate field is filled so that completion reaches
    ''' OnGetViolationSummaryByClassOperationCompleted.
    ''' </summary>
    Public Overloads Sub GetViolationSummaryByClassAsync(ByVal VendorID As String, ByVal ContractStart As Date, ByVal ContractEnd As Date, ByVal userState As Object)
        If (Me.GetViolationSummaryByClassOperationCompleted Is Nothing) Then
            Me.GetViolationSummaryByClassOperationCompleted = AddressOf Me.OnGetViolationSummaryByClassOperationCompleted
        End If
        ' The three arguments are serialized in the same order as in the blocking method.
        Me.InvokeAsync("GetViolationSummaryByClass", New Object() {VendorID, ContractStart, ContractEnd}, Me.GetViolationSummaryByClassOperationCompleted, userState)
    End Sub

    Private Sub OnGetViolationSummaryByClassOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetViolationSummaryByClassCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The args object carries the base class's Results array, so handlers read the DataSet
            ' from the args rather than from this proxy.
            RaiseEvent GetViolationSummaryByClassCompleted(Me, New GetViolationSummaryByClassCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Although its name describes adding, this operation returns a DataSet like the query
    ''' operations, and the proxy only sends VendorID and hands back whatever DataSet the service
    ''' replies with.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/AddVendorFineAssociatedViolations", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
     CompressionSoapExtensionAttribute()> _
    Public Function AddVendorFineAssociatedViolations(ByVal VendorID As String) As System.Data.DataSet
        ' A single-element argument array, so a Nothing VendorID is still sent as that one
        ' parameter, and the proxy does not validate it.
        Dim results() As Object = Me.Invoke("AddVendorFineAssociatedViolations", New Object() {VendorID})
        Return CType(results(0), System.Data.DataSet)
    End Function

    ''' <summary>
    ''' Begin half of the pattern. Each Begin call must be matched by one
    ''' EndAddVendorFineAssociatedViolations call to collect the result or the error.
    ''' </summary>
    Public Function BeginAddVendorFineAssociatedViolations(ByVal VendorID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("AddVendorFineAssociatedViolations", New Object() {VendorID}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Returns the DataSet from element 0 of the finished call, throwing if the service faulted.
    ''' </summary>
    Public Function EndAddVendorFineAssociatedViolations(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), System.Data.DataSet)
    End Function

    Public Overloads Sub AddVendorFineAssociatedViolationsAsync(ByVal VendorID As String)
        Me.AddVendorFineAssociatedViolationsAsync(VendorID, Nothing)
    End Sub

    ''' <summary>
    ''' Event-based form. The result is delivered through AddVendorFineAssociatedViolationsCompleted
    ''' on the context captured when the call starts.
    ''' </summary>
    Public Overloads Sub AddVendorFineAssociatedViolationsAsync(ByVal VendorID As String, ByVal userState As Object)
        If (Me.AddVendorFineAssociatedViolationsOperationCompleted Is Nothing) Then
            Me.AddVendorFineAssociatedViolationsOperationCompleted = AddressOf Me.OnAddVendorFineAssociatedViolationsOperationCompleted
        End If
        ' The same cached delegate is reused by later calls on this proxy instance.
        Me.InvokeAsync("AddVendorFineAssociatedViolations", New Object() {VendorID}, Me.AddVendorFineAssociatedViolationsOperationCompleted, userState)
    End Sub

    Private Sub OnAddVendorFineAssociatedViolationsOperationCompleted(ByVal arg As Object)
        If (Not (Me.AddVendorFineAssociatedViolationsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the outcome in AddVendorFineAssociatedViolationsCompletedEventArgs for
            ' subscribers.
            RaiseEvent AddVendorFineAssociatedViolationsCompleted(Me, New AddVendorFineAssociatedViolationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Looks up by the integer FineID alone. The request body holds one wrapped element.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolationsByFineID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
     CompressionSoapExtensionAttribute()> _
    Public Function GetViolationsByFineID(ByVal FineID As Int32) As System.Data.DataSet
        ' A FineID of 0 or a negative number is sent unchanged, because the proxy does no range
        ' check.
        Dim results() As Object = Me.Invoke("GetViolationsByFineID", New Object() {FineID})
        Return CType(results(0), System.Data.DataSet)
    End Function

    ''' <summary>
    ''' Starts GetViolationsByFineID. The result is collected later with EndGetViolationsByFineID.
    ''' </summary>
    Public Function BeginGetViolationsByFineID(ByVal FineID As Int32, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetViolationsByFineID", New Object() {FineID}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Blocks until done if necessary, then casts the reply to DataSet.
    ''' </summary>
    Public Function EndGetViolationsByFineID(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), System.Data.DataSet)
    End Function

    Public Overloads Sub GetViolationsByFineIDAsync(ByVal FineID As Int32)
        Me.GetViolationsByFineIDAsync(FineID, Nothing)
    End Sub

    ''' <summary>
    ''' Passes the FineID and userState to InvokeAsync after the completion delegate has been set up
    ''' once.
    ''' </summary>
    Public Overloads Sub GetViolationsByFineIDAsync(ByVal FineID As Int32, ByVal userState As Object)
        If (Me.GetViolationsByFineIDOperationCompleted Is Nothing) Then
            Me.GetViolationsByFineIDOperationCompleted = AddressOf Me.OnGetViolationsByFineIDOperationCompleted
        End If
        Me.InvokeAsync("GetViolationsByFineID", New Object() {FineID}, Me.GetViolationsByFineIDOperationCompleted, userState)
    End Sub

    Private Sub OnGetViolationsByFineIDOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetViolationsByFineIDCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Raises GetViolationsByFineIDCompleted with the base results, error, cancel flag and
            ' state unchanged.
            RaiseEvent GetViolationsByFineIDCompleted(Me, New GetViolationsByFineIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Unlike the DataSet queries, this operation returns a single string. The binding attributes
    ''' are otherwise the same.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorFineByID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
     CompressionSoapExtensionAttribute()> _
    Public Function GetVendorFineByID(ByVal FineID As Int32) As String
        ' Sends only FineID. The reply's first element is expected to be a string.
        Dim results() As Object = Me.Invoke("GetVendorFineByID", New Object() {FineID})
        ' Nothing in the reply yields Nothing here, so callers must handle a null string.
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Begin form for GetVendorFineByID, paired with EndGetVendorFineByID below.
    ''' </summary>
    Public Function BeginGetVendorFineByID(ByVal FineID As Int32, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetVendorFineByID", New Object() {FineID}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Returns the string result of the begun call, rethrowing any fault from the service.
    ''' </summary>
    Public Function EndGetVendorFineByID(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub GetVendorFineByIDAsync(ByVal FineID As Int32)
        Me.GetVendorFineByIDAsync(FineID, Nothing)
    End Sub

    ''' <summary>
    ''' The event-based call reports through GetVendorFineByIDCompleted. The delegate field is
    ''' filled lazily on the first call.
    ''' </summary>
    Public Overloads Sub GetVendorFineByIDAsync(ByVal FineID As Int32, ByVal userState As Object)
        If (Me.GetVendorFineByIDOperationCompleted Is Nothing) Then
            Me.GetVendorFineByIDOperationCompleted = AddressOf Me.OnGetVendorFineByIDOperationCompleted
        End If
        Me.InvokeAsync("GetVendorFineByID", New Object() {FineID}, Me.GetVendorFineByIDOperationCompleted, userState)
    End Sub

    Private Sub OnGetVendorFineByIDOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetVendorFineByIDCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The args type for this operation wraps the same four values as the others.
            RaiseEvent GetVendorFineByIDCompleted(Me, New GetVendorFineByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Five wrapped elements: a start date, a parent key, the IsEvent flag and two XML strings. The
    ''' return type is Object, so its runtime type depends on how the reply is deserialized.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorFine", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
     CompressionSoapExtensionAttribute()> _
    Public Function SaveVendorFine(ByVal Startdate As Date, ByVal ParentId As Int32, ByVal IsEvent As Boolean, ByVal FineXml As String, ByVal FineViolItemsXml As String) As Object
        ' FineXml and FineViolItemsXml are sent as plain string values, not as embedded XML nodes,
        ' so the serializer escapes their markup in the request body.
        Dim results() As Object = Me.Invoke("SaveVendorFine", New Object() {Startdate, ParentId, IsEvent, FineXml, FineViolItemsXml})
        ' CType to Object performs no conversion, so the caller receives element 0 as deserialized
        ' and must cast it as needed.
        Return CType(results(0), Object)
    End Function

    ''' <summary>
    ''' The argument order Startdate, ParentId, IsEvent, FineXml, FineViolItemsXml must stay aligned
    ''' with the blocking call and the Async variant.
    ''' </summary>
    Public Function BeginSaveVendorFine(ByVal Startdate As Date, ByVal ParentId As Int32, ByVal IsEvent As Boolean, ByVal FineXml As String, ByVal FineViolItemsXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SaveVendorFine", New Object() {Startdate, ParentId, IsEvent, FineXml, FineViolItemsXml}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Returns the untyped result of the begun save call, rethrowing any error from it.
    ''' </summary>
    Public Function EndSaveVendorFine(ByVal asyncResult As System.IAsyncResult) As Object
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), Object)
    End Function

    Public Overloads Sub SaveVendorFineAsync(ByVal Startdate As Date, ByVal ParentId As Int32, ByVal IsEvent As Boolean, ByVal FineXml As String, ByVal FineViolItemsXml As String)
        Me.SaveVendorFineAsync(Startdate, ParentId, IsEvent, FineXml, FineViolItemsXml, Nothing)
    End Sub

    ''' <summary>
    ''' Event-based save. A failure reaches the caller only through the Completed event's Error, so
    ''' a handler must be attached to learn of it.
    ''' </summary>
    Public Overloads Sub SaveVendorFineAsync(ByVal Startdate As Date, ByVal ParentId As Int32, ByVal IsEvent As Boolean, ByVal FineXml As String, ByVal FineViolItemsXml As String, ByVal userState As Object)
        If (Me.SaveVendorFineOperationCompleted Is Nothing) Then
            Me.SaveVendorFineOperationCompleted = AddressOf Me.OnSaveVendorFineOperationCompleted
        End If
        ' Queues the five-value request with the cached completion delegate.
        Me.InvokeAsync("SaveVendorFine", New Object() {Startdate, ParentId, IsEvent, FineXml, FineViolItemsXml}, Me.SaveVendorFineOperationCompleted, userState)
    End Sub

    Private Sub OnSaveVendorFineOperationCompleted(ByVal arg As Object)
        If (Not (Me.SaveVendorFineCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Hands the untyped result to SaveVendorFineCompleted subscribers inside
            ' SaveVendorFineCompletedEventArgs.
            RaiseEvent SaveVendorFineCompleted(Me, New SaveVendorFineCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Three wrapped elements: VendorID, an end date and a month count. For example, ToDate with
    ''' Months 6 sends those values as the second and third elements.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorAverageSales", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
     CompressionSoapExtensionAttribute()> _
    Public Function GetVendorAverageSales(ByVal VendorID As String, ByVal ToDate As Date, ByVal Months As Int32) As System.Data.DataSet
        ' Months is sent as an Int32 without checks, so 0 or a negative count reaches the service
        ' unchanged.
        Dim results() As Object = Me.Invoke("GetVendorAverageSales", New Object() {VendorID, ToDate, Months})
        Return CType(results(0), System.Data.DataSet)
    End Function

    ''' <summary>
    ''' Begin form for GetVendorAverageSales. The state passed here returns through
    ''' IAsyncResult.AsyncState.
    ''' </summary>
    Public Function BeginGetVendorAverageSales(ByVal VendorID As String, ByVal ToDate As Date, ByVal Months As Int32, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetVendorAverageSales", New Object() {VendorID, ToDate, Months}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Completes the call, blocking if needed, and returns the average-sales DataSet from element
    ''' 0.
    ''' </summary>
    Public Function EndGetVendorAverageSales(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), System.Data.DataSet)
    End Function

    Public Overloads Sub GetVendorAverageSalesAsync(ByVal VendorID As String, ByVal ToDate As Date, ByVal Months As Int32)
        Me.GetVendorAverageSalesAsync(VendorID, ToDate, Months, Nothing)
    End Sub

    ''' <summary>
    ''' Passes the three values and userState to InvokeAsync. Completion is routed to
    ''' OnGetVendorAverageSalesOperationCompleted.
    ''' </summary>
    Public Overloads Sub GetVendorAverageSalesAsync(ByVal VendorID As String, ByVal ToDate As Date, ByVal Months As Int32, ByVal userState As Object)
        If (Me.GetVendorAverageSalesOperationCompleted Is Nothing) Then
            Me.GetVendorAverageSalesOperationCompleted = AddressOf Me.OnGetVendorAverageSalesOperationCompleted
        End If
        ' The argument array must match the blocking method's order, {VendorID, ToDate, Months},
        ' because all three call styles serialize the same operation.
        Me.InvokeAsync("GetVendorAverageSales", New Object() {VendorID, ToDate, Months}, Me.GetVendorAverageSalesOperationCompleted, userState)
    End Sub

    Private Sub OnGetVendorAverageSalesOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetVendorAverageSalesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' This handler, like the others, builds its event args only while
            ' GetVendorAverageSalesCompleted has subscribers.
            RaiseEvent GetVendorAverageSalesCompleted(Me, New GetVendorAverageSalesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

End Class
End Namespace
