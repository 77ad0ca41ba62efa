' Client-side calls to a SOAP vendor service that handle complaint types, violations, abuses,
' voucher batches, voucher details and voucher reconciliations, each returning the service's
' answer as one string. Most operations can be called three ways: a blocking call built on Invoke,
' a Begin/End pair on BeginInvoke/EndInvoke, and an event-based Async overload on InvokeAsync. The
' event-based form routes completion through a private On...Completed handler to a public
' ...Completed event. All forms name the operation by a string, and its SOAP action, namespaces
' and wrapped literal encoding come from the attributes on the blocking method with that name, so
' the strings and method names must stay in step. Each event-based form caches its completion
' delegate in a per-operation field that is created on first use.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices

    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Starts SaveComplaintType without blocking the caller. The callback runs when the reply
        ''' or a failure arrives, and asyncState comes back on the returned IAsyncResult. The caller
        ''' must pass that same IAsyncResult to EndSaveComplaintType to get the string or see the
        ''' error.
        ''' </summary>
        Public Function BeginSaveComplaintType(ByVal complaintType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveComplaintType", New Object() {complaintType}, callback, asyncState)
        End Function

        Public Function EndSaveComplaintType(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any SOAP fault or
            ' transport error from it, so this is where failures of the Begin call surface.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply is an object array whose first slot holds the operation's return value. A
            ' null reply stays Nothing after the CType.
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SaveComplaintTypeAsync(ByVal complaintType As String)
            ' Passes Nothing as the user state, for callers that do not need to tell one
            ' completion from another.
            Me.SaveComplaintTypeAsync(complaintType, Nothing)
        End Sub

        Public Overloads Sub SaveComplaintTypeAsync(ByVal complaintType As String, ByVal userState As Object)
            ' The completion delegate is built once and kept in the field, so later calls reuse
            ' the same delegate instead of creating a new one each time.
            If (Me.SaveComplaintTypeOperationCompleted Is Nothing) Then
                Me.SaveComplaintTypeOperationCompleted = AddressOf Me.OnSaveComplaintTypeOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the handler below is
            ' posted back to that context, such as a UI thread, when the call ends. The framework
            ' tracks pending calls by userState, so calls that overlap need different state
            ' objects.
            Me.InvokeAsync("SaveComplaintType", New Object() {complaintType}, Me.SaveComplaintTypeOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Receives the framework's InvokeCompletedEventArgs as a plain Object and republishes it
        ''' as the operation's own event args.
        ''' </summary>
        Private Sub OnSaveComplaintTypeOperationCompleted(ByVal arg As Object)
            ' Reads the event's generated backing field, so no args object is built when nobody
            ' has subscribed.
            If (Not (Me.SaveComplaintTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. A failed
                ' or cancelled call still raises the event, so subscribers must check Error and
                ' Cancelled themselves.
                RaiseEvent SaveComplaintTypeCompleted(Me, New SaveComplaintTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends parentId and isEvent as one wrapped document-literal request and blocks until the
        ''' string reply arrives; faults and network errors are thrown from here. The second
        ''' attribute adds the compression extension to this method's message pipeline.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolations", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function GetViolations(ByVal parentId As Integer, ByVal isEvent As Boolean) As String
            ' The array order must match this method's parameter order, because Invoke pairs array
            ' slots with the declared parameters when it writes the request. Swapping them would
            ' send parentId under the wrong element.
            Dim results() As Object = Me.Invoke("GetViolations", New Object() {parentId, isEvent})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetViolations(ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The string "GetViolations" selects the attributed method above, so the Begin form
            ' sends the same action and namespaces as the blocking call.
            Return Me.BeginInvoke("GetViolations", New Object() {parentId, isEvent}, callback, asyncState)
        End Function

        Public Function EndGetViolations(ByVal asyncResult As System.IAsyncResult) As String
            ' If the Begin call has not finished, this blocks until it does. Calling it a second
            ' time with the same IAsyncResult is not part of the pattern.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetViolationsAsync(ByVal parentId As Integer, ByVal isEvent As Boolean)
            ' Forwards with a Nothing user state, keeping the parameter order parentId, isEvent.
            Me.GetViolationsAsync(parentId, isEvent, Nothing)
        End Sub

        Public Overloads Sub GetViolationsAsync(ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal userState As Object)
            ' Created lazily here rather than in the constructor, so a proxy that never uses the
            ' event-based form never builds this delegate.
            If (Me.GetViolationsOperationCompleted Is Nothing) Then
                Me.GetViolationsOperationCompleted = AddressOf Me.OnGetViolationsOperationCompleted
            End If
            ' Returns at once. The result comes back only through the GetViolationsCompleted
            ' event, never as a return value.
            Me.InvokeAsync("GetViolations", New Object() {parentId, isEvent}, Me.GetViolationsOperationCompleted, userState)
        End Sub

        Private Sub OnGetViolationsOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the reply is dropped silently, so handlers must be attached
            ' before the call finishes.
            If (Not (Me.GetViolationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array is handed on as is; its first slot holds the string returned
                ' by GetViolations.
                RaiseEvent GetViolationsCompleted(Me, New GetViolationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends the whole MonitoringArea array as one parameter. Each element is serialized by the
        ''' XML serializer according to that type's own public members and attributes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolationsByArea", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function GetViolationsByArea(ByVal MonitoringAreas() As MonitoringArea) As String
            ' The array is wrapped in a one-element object array so Invoke sees it as a single
            ' argument rather than spreading its elements over several parameters.
            Dim results() As Object = Me.Invoke("GetViolationsByArea", New Object() {MonitoringAreas})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetViolationsByArea(ByVal MonitoringAreas() As MonitoringArea, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same single-argument wrapping as the blocking form. The array is passed by
            ' reference, so changing it before the request is written could change what is sent.
            Return Me.BeginInvoke("GetViolationsByArea", New Object() {MonitoringAreas}, callback, asyncState)
        End Function

        Public Function EndGetViolationsByArea(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the first slot of the reply, in the same way as the blocking form.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetViolationsByAreaAsync(ByVal MonitoringAreas() As MonitoringArea)
            ' Same call with no user state to correlate the completion.
            Me.GetViolationsByAreaAsync(MonitoringAreas, Nothing)
        End Sub

        Public Overloads Sub GetViolationsByAreaAsync(ByVal MonitoringAreas() As MonitoringArea, ByVal userState As Object)
            If (Me.GetViolationsByAreaOperationCompleted Is Nothing) Then
                ' Delegate caching follows the same one-time initialisation as the other
                ' operations, keyed to the GetViolationsByArea handler.
                Me.GetViolationsByAreaOperationCompleted = AddressOf Me.OnGetViolationsByAreaOperationCompleted
            End If
            ' The array wrapping here must match the blocking method's single MonitoringAreas
            ' parameter.
            Me.InvokeAsync("GetViolationsByArea", New Object() {MonitoringAreas}, Me.GetViolationsByAreaOperationCompleted, userState)
        End Sub

        Private Sub OnGetViolationsByAreaOperationCompleted(ByVal arg As Object)
            ' A Nothing check on the backing field skips building the args when the event has no
            ' handlers.
            If (Not (Me.GetViolationsByAreaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The subscriber gets the event on the context that started the call, with
                ' UserState identifying which request finished.
                RaiseEvent GetViolationsByAreaCompleted(Me, New GetViolationsByAreaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes the same MonitoringArea array input as GetViolationsByArea but is a separate SOAP
        ''' action with its own reply string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAbuses", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function GetAbuses(ByVal MonitoringAreas() As MonitoringArea) As String
            ' The operation name and the single wrapped array must both match this method's
            ' signature and attribute.
            Dim results() As Object = Me.Invoke("GetAbuses", New Object() {MonitoringAreas})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetAbuses(ByVal MonitoringAreas() As MonitoringArea, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetAbuses on the framework's asynchronous path. The callback may run on a
            ' worker thread, not on the caller's thread.
            Return Me.BeginInvoke("GetAbuses", New Object() {MonitoringAreas}, callback, asyncState)
        End Function

        Public Function EndGetAbuses(ByVal asyncResult As System.IAsyncResult) As String
            ' The cast works because the reply holds one string. An error from the service is
            ' thrown here rather than returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetAbusesAsync(ByVal MonitoringAreas() As MonitoringArea)
            ' Forwards with Nothing as the user state.
            Me.GetAbusesAsync(MonitoringAreas, Nothing)
        End Sub

        Public Overloads Sub GetAbusesAsync(ByVal MonitoringAreas() As MonitoringArea, ByVal userState As Object)
            If (Me.GetAbusesOperationCompleted Is Nothing) Then
                ' The field is shared by every GetAbusesAsync call on this proxy instance, so
                ' every such call completes through the same handler.
                Me.GetAbusesOperationCompleted = AddressOf Me.OnGetAbusesOperationCompleted
            End If
            ' The completion runs through the cached delegate, which points to
            ' OnGetAbusesOperationCompleted.
            Me.InvokeAsync("GetAbuses", New Object() {MonitoringAreas}, Me.GetAbusesOperationCompleted, userState)
        End Sub

        Private Sub OnGetAbusesOperationCompleted(ByVal arg As Object)
            ' Stops early when no handler is attached to GetAbusesCompleted.
            If (Not (Me.GetAbusesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the GetAbuses-specific args from the generic completion data and raises
                ' the event with this proxy as sender.
                RaiseEvent GetAbusesCompleted(Me, New GetAbusesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends one vendor identifier as a string. No local check is made, so an empty or Nothing
        ''' value goes to the service as is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolationsForVendor", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function GetViolationsForVendor(ByVal vendorid As String) As String
            ' One parameter only: the array holds vendorid in its single slot.
            Dim results() As Object = Me.Invoke("GetViolationsForVendor", New Object() {vendorid})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetViolationsForVendor(ByVal vendorid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form, which the matching End method must finish.
            Return Me.BeginInvoke("GetViolationsForVendor", New Object() {vendorid}, callback, asyncState)
        End Function

        Public Function EndGetViolationsForVendor(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks if needed, then returns the reply string or rethrows the call's failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetViolationsForVendorAsync(ByVal vendorid As String)
            ' Overload without user state, for single calls in flight.
            Me.GetViolationsForVendorAsync(vendorid, Nothing)
        End Sub

        Public Overloads Sub GetViolationsForVendorAsync(ByVal vendorid As String, ByVal userState As Object)
            If (Me.GetViolationsForVendorOperationCompleted Is Nothing) Then
                ' The lazy initialisation keeps one delegate per operation across all calls on
                ' this instance.
                Me.GetViolationsForVendorOperationCompleted = AddressOf Me.OnGetViolationsForVendorOperationCompleted
            End If
            ' Queues the request and returns at once. The outcome arrives through
            ' GetViolationsForVendorCompleted.
            Me.InvokeAsync("GetViolationsForVendor", New Object() {vendorid}, Me.GetViolationsForVendorOperationCompleted, userState)
        End Sub

        Private Sub OnGetViolationsForVendorOperationCompleted(ByVal arg As Object)
            ' The event's generated backing field is Nothing when no handler is attached, and then
            ' nothing is raised.
            If (Not (Me.GetViolationsForVendorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error carries any failure, so a subscriber reading results without checking it
                ' may miss a failed call.
                RaiseEvent GetViolationsForVendorCompleted(Me, New GetViolationsForVendorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends three string filters (vendor, batch and status) in that order and returns the
        ''' matching batches as one string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SearchForVoucherBatches", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function SearchForVoucherBatches(ByVal VendorID As String, ByVal VoucherBatchID As String, ByVal Status As String) As String
            ' The order VendorID, VoucherBatchID, Status must match the parameter list above,
            ' because positions, not names, link array slots to request elements.
            Dim results() As Object = Me.Invoke("SearchForVoucherBatches", New Object() {VendorID, VoucherBatchID, Status})
            Return CType(results(0), String)
        End Function

        Public Function BeginSearchForVoucherBatches(ByVal VendorID As String, ByVal VoucherBatchID As String, ByVal Status As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same three-slot array in the same order as the blocking call.
            Return Me.BeginInvoke("SearchForVoucherBatches", New Object() {VendorID, VoucherBatchID, Status}, callback, asyncState)
        End Function

        Public Function EndSearchForVoucherBatches(ByVal asyncResult As System.IAsyncResult) As String
            ' The reply array's first slot holds the string result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SearchForVoucherBatchesAsync(ByVal VendorID As String, ByVal VoucherBatchID As String, ByVal Status As String)
            ' Passes the three filters through unchanged, adding a Nothing user state.
            Me.SearchForVoucherBatchesAsync(VendorID, VoucherBatchID, Status, Nothing)
        End Sub

        Public Overloads Sub SearchForVoucherBatchesAsync(ByVal VendorID As String, ByVal VoucherBatchID As String, ByVal Status As String, ByVal userState As Object)
            If (Me.SearchForVoucherBatchesOperationCompleted Is Nothing) Then
                ' Sets up the cached completion delegate on first use.
                Me.SearchForVoucherBatchesOperationCompleted = AddressOf Me.OnSearchForVoucherBatchesOperationCompleted
            End If
            ' The three arguments go in the same order as the blocking form, then the cached
            ' delegate and the caller's state.
            Me.InvokeAsync("SearchForVoucherBatches", New Object() {VendorID, VoucherBatchID, Status}, Me.SearchForVoucherBatchesOperationCompleted, userState)
        End Sub

        Private Sub OnSearchForVoucherBatchesOperationCompleted(ByVal arg As Object)
            ' Skips all work when no subscriber is attached.
            If (Not (Me.SearchForVoucherBatchesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Repackages the generic completion data for SearchForVoucherBatchesCompleted
                ' subscribers.
                RaiseEvent SearchForVoucherBatchesCompleted(Me, New SearchForVoucherBatchesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends the reconciliation identifier as a string, even though other operations here take
        ''' numeric identifiers as Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVoucherReconciliationRejections", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function GetVoucherReconciliationRejections(ByVal VoucherReconciliationID As String) As String
            ' A single-slot argument array that matches the one declared parameter.
            Dim results() As Object = Me.Invoke("GetVoucherReconciliationRejections", New Object() {VoucherReconciliationID})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetVoucherReconciliationRejections(ByVal VoucherReconciliationID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the rejection lookup without blocking; pair it with
            ' EndGetVoucherReconciliationRejections.
            Return Me.BeginInvoke("GetVoucherReconciliationRejections", New Object() {VoucherReconciliationID}, callback, asyncState)
        End Function

        Public Function EndGetVoucherReconciliationRejections(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the Begin call, rethrowing its error if there was one.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetVoucherReconciliationRejectionsAsync(ByVal VoucherReconciliationID As String)
            ' Same call with no correlating state.
            Me.GetVoucherReconciliationRejectionsAsync(VoucherReconciliationID, Nothing)
        End Sub

        Public Overloads Sub GetVoucherReconciliationRejectionsAsync(ByVal VoucherReconciliationID As String, ByVal userState As Object)
            If (Me.GetVoucherReconciliationRejectionsOperationCompleted Is Nothing) Then
                ' One delegate is cached per operation, so this field is not shared with any other
                ' operation.
                Me.GetVoucherReconciliationRejectionsOperationCompleted = AddressOf Me.OnGetVoucherReconciliationRejectionsOperationCompleted
            End If
            ' The reply is delivered to GetVoucherReconciliationRejectionsCompleted on the
            ' starting context.
            Me.InvokeAsync("GetVoucherReconciliationRejections", New Object() {VoucherReconciliationID}, Me.GetVoucherReconciliationRejectionsOperationCompleted, userState)
        End Sub

        Private Sub OnGetVoucherReconciliationRejectionsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVoucherReconciliationRejectionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args take the framework's results array, so the string reply sits in
                ' slot 0.
                RaiseEvent GetVoucherReconciliationRejectionsCompleted(Me, New GetVoucherReconciliationRejectionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Mixed types: SerialNo is a string and VoucherBatchID is an Integer, so the serializer
        ''' writes the second as an xs:int element. For example, 42 goes out as the text 42.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SearchForVoucherDetail", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function SearchForVoucherDetail(ByVal SerialNo As String, ByVal VoucherBatchID As Integer) As String
            ' Integer values are boxed into the Object array, and Invoke unboxes them according to
            ' the declared parameter type.
            Dim results() As Object = Me.Invoke("SearchForVoucherDetail", New Object() {SerialNo, VoucherBatchID})
            Return CType(results(0), String)
        End Function

        Public Function BeginSearchForVoucherDetail(ByVal SerialNo As String, ByVal VoucherBatchID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same two-slot array, in the same order, as the blocking method.
            Return Me.BeginInvoke("SearchForVoucherDetail", New Object() {SerialNo, VoucherBatchID}, callback, asyncState)
        End Function

        Public Function EndSearchForVoucherDetail(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the first reply slot, or Nothing if the service sent no value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SearchForVoucherDetailAsync(ByVal SerialNo As String, ByVal VoucherBatchID As Integer)
            ' Forwards both search values with a Nothing user state.
            Me.SearchForVoucherDetailAsync(SerialNo, VoucherBatchID, Nothing)
        End Sub

        Public Overloads Sub SearchForVoucherDetailAsync(ByVal SerialNo As String, ByVal VoucherBatchID As Integer, ByVal userState As Object)
            If (Me.SearchForVoucherDetailOperationCompleted Is Nothing) Then
                ' The SearchForVoucherDetail completion delegate is created only on the first
                ' event-based call.
                Me.SearchForVoucherDetailOperationCompleted = AddressOf Me.OnSearchForVoucherDetailOperationCompleted
            End If
            ' Argument order here must match SearchForVoucherDetail's parameter order, or the
            ' Integer would land in the string slot.
            Me.InvokeAsync("SearchForVoucherDetail", New Object() {SerialNo, VoucherBatchID}, Me.SearchForVoucherDetailOperationCompleted, userState)
        End Sub

        Private Sub OnSearchForVoucherDetailOperationCompleted(ByVal arg As Object)
            ' Does nothing when the event has no handlers.
            If (Not (Me.SearchForVoucherDetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SearchForVoucherDetailCompleted with the results, error, cancel flag and
                ' caller's state.
                RaiseEvent SearchForVoucherDetailCompleted(Me, New SearchForVoucherDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Searches by a serial string together with an Integer distribution item identifier, in
        ''' that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SearchForVoucherReconciliationViewItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function SearchForVoucherReconciliationViewItems(ByVal SerialNo As String, ByVal DistributionItemID As Integer) As String
            ' Slot 0 is the serial string and slot 1 is the boxed Integer, matching the declared
            ' parameters.
            Dim results() As Object = Me.Invoke("SearchForVoucherReconciliationViewItems", New Object() {SerialNo, DistributionItemID})
            Return CType(results(0), String)
        End Function

        Public Function BeginSearchForVoucherReconciliationViewItems(ByVal SerialNo As String, ByVal DistributionItemID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the search on the framework's asynchronous path with the caller's callback
            ' and state.
            Return Me.BeginInvoke("SearchForVoucherReconciliationViewItems", New Object() {SerialNo, DistributionItemID}, callback, asyncState)
        End Function

        Public Function EndSearchForVoucherReconciliationViewItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the search finishes, then returns its string reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SearchForVoucherReconciliationViewItemsAsync(ByVal SerialNo As String, ByVal DistributionItemID As Integer)
            ' No-state overload that forwards to the full form.
            Me.SearchForVoucherReconciliationViewItemsAsync(SerialNo, DistributionItemID, Nothing)
        End Sub

        Public Overloads Sub SearchForVoucherReconciliationViewItemsAsync(ByVal SerialNo As String, ByVal DistributionItemID As Integer, ByVal userState As Object)
            If (Me.SearchForVoucherReconciliationViewItemsOperationCompleted Is Nothing) Then
                ' Binds the completion handler for this operation once and reuses it.
                Me.SearchForVoucherReconciliationViewItemsOperationCompleted = AddressOf Me.OnSearchForVoucherReconciliationViewItemsOperationCompleted
            End If
            ' Uses the same two-argument order as the blocking method.
            Me.InvokeAsync("SearchForVoucherReconciliationViewItems", New Object() {SerialNo, DistributionItemID}, Me.SearchForVoucherReconciliationViewItemsOperationCompleted, userState)
        End Sub

        Private Sub OnSearchForVoucherReconciliationViewItemsOperationCompleted(ByVal arg As Object)
            ' Checked so that the args are built only when a handler will receive them.
            If (Not (Me.SearchForVoucherReconciliationViewItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion is reported through SearchForVoucherReconciliationViewItemsCompleted,
                ' with UserState identifying the call.
                RaiseEvent SearchForVoucherReconciliationViewItemsCompleted(Me, New SearchForVoucherReconciliationViewItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes the batch identifier as a string, while SearchForVoucherDetail takes a batch
        ''' identifier as an Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SearchForVoucherBatchVouchers", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function SearchForVoucherBatchVouchers(ByVal VoucherBatchID As String) As String
            ' Single-slot argument array for the one string parameter.
            Dim results() As Object = Me.Invoke("SearchForVoucherBatchVouchers", New Object() {VoucherBatchID})
            Return CType(results(0), String)
        End Function

        Public Function BeginSearchForVoucherBatchVouchers(ByVal VoucherBatchID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form for the batch-voucher search, completed by
            ' EndSearchForVoucherBatchVouchers.
            Return Me.BeginInvoke("SearchForVoucherBatchVouchers", New Object() {VoucherBatchID}, callback, asyncState)
        End Function

        Public Function EndSearchForVoucherBatchVouchers(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure from the call, otherwise returns slot 0 as a string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SearchForVoucherBatchVouchersAsync(ByVal VoucherBatchID As String)
            ' Forwards with a Nothing user state.
            Me.SearchForVoucherBatchVouchersAsync(VoucherBatchID, Nothing)
        End Sub

        Public Overloads Sub SearchForVoucherBatchVouchersAsync(ByVal VoucherBatchID As String, ByVal userState As Object)
            If (Me.SearchForVoucherBatchVouchersOperationCompleted Is Nothing) Then
                ' Lazy one-time binding of the completion handler.
                Me.SearchForVoucherBatchVouchersOperationCompleted = AddressOf Me.OnSearchForVoucherBatchVouchersOperationCompleted
            End If
            ' Sends the request in the background; the result comes back through
            ' SearchForVoucherBatchVouchersCompleted.
            Me.InvokeAsync("SearchForVoucherBatchVouchers", New Object() {VoucherBatchID}, Me.SearchForVoucherBatchVouchersOperationCompleted, userState)
        End Sub

        Private Sub OnSearchForVoucherBatchVouchersOperationCompleted(ByVal arg As Object)
            ' Returns quietly when nobody has subscribed.
            If (Not (Me.SearchForVoucherBatchVouchersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The subscriber gets the raw results array wrapped in the operation-specific
                ' args.
                RaiseEvent SearchForVoucherBatchVouchersCompleted(Me, New SearchForVoucherBatchVouchersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Looks up reconciliations by serial number alone and returns them as one string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SearchForVoucherReconciliations", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function SearchForVoucherReconciliations(ByVal SerialNo As String) As String
            ' The serial number is the only element of the argument array.
            Dim results() As Object = Me.Invoke("SearchForVoucherReconciliations", New Object() {SerialNo})
            Return CType(results(0), String)
        End Function

        Public Function BeginSearchForVoucherReconciliations(ByVal SerialNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the reconciliation search asynchronously; asyncState is handed back through
            ' the IAsyncResult.
            Return Me.BeginInvoke("SearchForVoucherReconciliations", New Object() {SerialNo}, callback, asyncState)
        End Function

        Public Function EndSearchForVoucherReconciliations(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion if needed and returns the reply string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SearchForVoucherReconciliationsAsync(ByVal SerialNo As String)
            ' Convenience overload with no user state.
            Me.SearchForVoucherReconciliationsAsync(SerialNo, Nothing)
        End Sub

        Public Overloads Sub SearchForVoucherReconciliationsAsync(ByVal SerialNo As String, ByVal userState As Object)
            ' The delegate is created on first use and points to
            ' OnSearchForVoucherReconciliationsOperationCompleted for every later call.
            If (Me.SearchForVoucherReconciliationsOperationCompleted Is Nothing) Then
                Me.SearchForVoucherReconciliationsOperationCompleted = AddressOf Me.OnSearchForVoucherReconciliationsOperationCompleted
            End If
            ' Queues the search; the outcome is reported through that handler on the context that
            ' made the call.
            Me.InvokeAsync("SearchForVoucherReconciliations", New Object() {SerialNo}, Me.SearchForVoucherReconciliationsOperationCompleted, userState)
        End Sub

    End Class

End Namespace
