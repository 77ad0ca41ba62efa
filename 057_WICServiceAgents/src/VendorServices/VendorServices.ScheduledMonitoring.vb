' Client-side proxy for a set of vendor-related SOAP operations, built on the framework's
' SoapHttpClientProtocol. Each operation can be called four ways: a blocking call through Invoke,
' a Begin/End pair through BeginInvoke and EndInvoke, and an event-based Async overload pair
' through InvokeAsync. The event-based path routes each completion through a private handler,
' which repackages the base class's InvokeCompletedEventArgs into an operation-specific event.
' Per-operation callback delegate fields are created lazily on first Async use and then reused.
' Every operation shown returns its result as a String taken from the first slot of the results
' array.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Function EndGetSelectedVendorWithArea(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the call started by the matching Begin method finishes. It
            ' rethrows any SOAP or transport failure here, so the caller sees it at End time. It
            ' must be given the IAsyncResult that the Begin call returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The wrapped response returns the method's return value in slot 0, with any out
            ' parameters after it. Only slot 0 is read. If the service returns no value, CType
            ' yields Nothing rather than throwing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSelectedVendorWithAreaAsync(ByVal areaId As Integer)
            ' Passes Nothing as userState, so a completion raised from this overload cannot be
            ' told apart from others by its state object.
            Me.GetSelectedVendorWithAreaAsync(areaId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSelectedVendorWithAreaAsync(ByVal areaId As Integer, ByVal userState As Object)
            ' The callback delegate is built once, on the first Async call, and reused by every
            ' later call, so repeated calls do not allocate a new delegate each time.
            If (Me.GetSelectedVendorWithAreaOperationCompleted Is Nothing) Then
                Me.GetSelectedVendorWithAreaOperationCompleted = AddressOf Me.OnGetSelectedVendorWithAreaOperationCompleted
            End If
            ' The operation name must match the SOAP method the base class knows, and the argument
            ' array must list values in the declared parameter order. The serializer maps them by
            ' position, so areaId goes into element 0 here.
            Me.InvokeAsync("GetSelectedVendorWithArea", New Object() {areaId}, Me.GetSelectedVendorWithAreaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs that InvokeAsync hands to the callback delegate
        ''' when the request ends. This covers success, failure and cancellation alike.
        ''' </summary>
        Private Sub OnGetSelectedVendorWithAreaOperationCompleted(ByVal arg As Object)
            ' The compiler-generated backing field is tested first, so no event args are built
            ' when nobody has subscribed. In that case the result, any error and the userState are
            ' simply dropped.
            If (Not (Me.GetSelectedVendorWithAreaCompletedEvent) Is Nothing) Then
                ' The cast always holds for callbacks coming from InvokeAsync. Calling this
                ' handler directly with some other object would throw InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied unchanged into the typed
                ' args, so a subscriber must check Error and Cancelled before reading the result.
                RaiseEvent GetSelectedVendorWithAreaCompleted(Me, New GetSelectedVendorWithAreaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorsWithAreas", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveVendorsWithAreas(ByVal ds As System.Data.DataSet) As String
            ' Sends the DataSet as the single request parameter and blocks until the service
            ' replies. A Nothing ds is still passed through to the serializer as an empty element
            ' rather than rejected here.
            Dim results() As Object = Me.Invoke("SaveVendorsWithAreas", New Object() {ds})
            ' The service's String reply is returned as-is. No parsing or validation of its
            ' content happens in this proxy.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveVendorsWithAreas(ByVal ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same SaveVendorsWithAreas request without blocking. The callback fires
            ' when the call ends, and asyncState comes back on the returned IAsyncResult. The
            ' caller must later pass that IAsyncResult to EndSaveVendorsWithAreas to get the reply
            ' or the error.
            Return Me.BeginInvoke("SaveVendorsWithAreas", New Object() {ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveVendorsWithAreas(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits for and unwraps the result of the BeginSaveVendorsWithAreas call. A
            ' fault thrown by the service surfaces at this line instead of inside the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveVendorsWithAreasAsync(ByVal ds As System.Data.DataSet)
            ' Convenience overload that forwards with a Nothing userState.
            Me.SaveVendorsWithAreasAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveVendorsWithAreasAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            ' The delegate is created only when its field is still Nothing. Once set, every later
            ' SaveVendorsWithAreasAsync call shares it.
            If (Me.SaveVendorsWithAreasOperationCompleted Is Nothing) Then
                Me.SaveVendorsWithAreasOperationCompleted = AddressOf Me.OnSaveVendorsWithAreasOperationCompleted
            End If
            ' The DataSet is the sole element of the parameter array, matching the one parameter
            ' of the synchronous SaveVendorsWithAreas. userState travels with the request and
            ' reappears on the completed event args.
            Me.InvokeAsync("SaveVendorsWithAreas", New Object() {ds}, Me.SaveVendorsWithAreasOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveVendorsWithAreasOperationCompleted(ByVal arg As Object)
            ' When no SaveVendorsWithAreasCompleted handler is attached, the completion is
            ' silently discarded.
            If (Not (Me.SaveVendorsWithAreasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args wrap the raw results array, so the String reply sits in its first
                ' element, as in the synchronous path.
                RaiseEvent SaveVendorsWithAreasCompleted(Me, New SaveVendorsWithAreasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorsForMonitoring", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVendorsForMonitoring() As String
            ' New Object(-1) {} is a zero-length array: upper bound -1 gives no elements. This
            ' matches an operation that takes no parameters.
            Dim results() As Object = Me.Invoke("GetVendorsForMonitoring", New Object(-1) {})
            ' The operation takes no input, so every call sends the same request, and the returned
            ' String reflects only the service's current data.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorsForMonitoring(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same empty argument array. Only the callback and asyncState
            ' differ between calls.
            Return Me.BeginInvoke("GetVendorsForMonitoring", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorsForMonitoring(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginGetVendorsForMonitoring. Passing one from a
            ' different Begin call would unwrap the wrong operation's reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorsForMonitoringAsync()
            ' Forwards with Nothing as userState.
            Me.GetVendorsForMonitoringAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorsForMonitoringAsync(ByVal userState As Object)
            ' The lazy delegate setup is the same pattern as for the other operations. This
            ' operation has its own field, so completions never cross between operations.
            If (Me.GetVendorsForMonitoringOperationCompleted Is Nothing) Then
                Me.GetVendorsForMonitoringOperationCompleted = AddressOf Me.OnGetVendorsForMonitoringOperationCompleted
            End If
            ' The empty argument array mirrors the synchronous call. InvokeAsync returns
            ' immediately, and the result arrives later through
            ' OnGetVendorsForMonitoringOperationCompleted.
            Me.InvokeAsync("GetVendorsForMonitoring", New Object(-1) {}, Me.GetVendorsForMonitoringOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorsForMonitoringOperationCompleted(ByVal arg As Object)
            ' The event args object is only built when at least one subscriber exists.
            If (Not (Me.GetVendorsForMonitoringCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The subscriber receives this proxy instance as sender and the original userState
                ' back, which lets it match the completion to the call that started it.
                RaiseEvent GetVendorsForMonitoringCompleted(Me, New GetVendorsForMonitoringCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorMonitoringResources", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetVendorMonitoringResources() As String
            ' Parameterless call, like GetVendorsForMonitoring, but under its own SOAP action
            ' name, so the two replies come from separate service methods.
            Dim results() As Object = Me.Invoke("GetVendorMonitoringResources", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorMonitoringResources(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of GetVendorMonitoringResources. The IAsyncResult returned here
            ' is the only handle the End method accepts.
            Return Me.BeginInvoke("GetVendorMonitoringResources", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorMonitoringResources(ByVal asyncResult As System.IAsyncResult) As String
            ' Any exception raised during the asynchronous request is thrown here, when EndInvoke
            ' is called.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorMonitoringResourcesAsync()
            ' Uses Nothing as userState.
            Me.GetVendorMonitoringResourcesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorMonitoringResourcesAsync(ByVal userState As Object)
            ' The delegate is built on first use only. Later calls reuse the field's existing
            ' value.
            If (Me.GetVendorMonitoringResourcesOperationCompleted Is Nothing) Then
                Me.GetVendorMonitoringResourcesOperationCompleted = AddressOf Me.OnGetVendorMonitoringResourcesOperationCompleted
            End If
            ' Queues the request and returns. The completion is delivered to
            ' OnGetVendorMonitoringResourcesOperationCompleted.
            Me.InvokeAsync("GetVendorMonitoringResources", New Object(-1) {}, Me.GetVendorMonitoringResourcesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorMonitoringResourcesOperationCompleted(ByVal arg As Object)
            ' Without a subscriber to GetVendorMonitoringResourcesCompleted, nothing further
            ' happens on completion.
            If (Not (Me.GetVendorMonitoringResourcesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failure or cancellation is reported through Error or Cancelled on the typed
                ' args instead of being thrown.
                RaiseEvent GetVendorMonitoringResourcesCompleted(Me, New GetVendorMonitoringResourcesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveScheduledMonitoringVisits", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveScheduledMonitoringVisits(ByVal pMonitoringVisitScheduleXML As String, ByVal pModifyUserId As String) As String
            ' Two string parameters are sent in this order: the schedule XML first, then the
            ' modifying user id. Swapping the array positions would send each value under the
            ' other's element name. The XML is passed as plain text, and this proxy does not check
            ' that it is well-formed.
            Dim results() As Object = Me.Invoke("SaveScheduledMonitoringVisits", New Object() {pMonitoringVisitScheduleXML, pModifyUserId})
            ' The String the service returns for the save is handed back without interpretation.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveScheduledMonitoringVisits(ByVal pMonitoringVisitScheduleXML As String, ByVal pModifyUserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-element argument array as the synchronous call, in the same order, plus the
            ' callback and state for the Begin/End pattern.
            Return Me.BeginInvoke("SaveScheduledMonitoringVisits", New Object() {pMonitoringVisitScheduleXML, pModifyUserId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveScheduledMonitoringVisits(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke completes the BeginSaveScheduledMonitoringVisits call and returns its raw
            ' results array.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Slot 0 holds the service's String reply. It is Nothing if the response carried no
            ' value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveScheduledMonitoringVisitsAsync(ByVal pMonitoringVisitScheduleXML As String, ByVal pModifyUserId As String)
            ' Forwards both strings with a Nothing userState.
            Me.SaveScheduledMonitoringVisitsAsync(pMonitoringVisitScheduleXML, pModifyUserId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveScheduledMonitoringVisitsAsync(ByVal pMonitoringVisitScheduleXML As String, ByVal pModifyUserId As String, ByVal userState As Object)
            ' The delegate field is filled once, then shared by all later
            ' SaveScheduledMonitoringVisitsAsync calls.
            If (Me.SaveScheduledMonitoringVisitsOperationCompleted Is Nothing) Then
                Me.SaveScheduledMonitoringVisitsOperationCompleted = AddressOf Me.OnSaveScheduledMonitoringVisitsOperationCompleted
            End If
            ' For example, a call with xml "<s/>" and user "u1" builds {"<s/>", "u1"}. Element 0
            ' maps to pMonitoringVisitScheduleXML and element 1 to pModifyUserId.
            Me.InvokeAsync("SaveScheduledMonitoringVisits", New Object() {pMonitoringVisitScheduleXML, pModifyUserId}, Me.SaveScheduledMonitoringVisitsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveScheduledMonitoringVisitsOperationCompleted(ByVal arg As Object)
            ' Completion is ignored unless a handler is attached to
            ' SaveScheduledMonitoringVisitsCompleted.
            If (Not (Me.SaveScheduledMonitoringVisitsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the outcome fields unchanged into the operation-specific args type before
                ' raising the event.
                RaiseEvent SaveScheduledMonitoringVisitsCompleted(Me, New SaveScheduledMonitoringVisitsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveMonitoringVisitCompleted", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveMonitoringVisitCompleted(ByVal startDate As Date, ByVal parentId As Integer, ByVal vendorId As String, ByVal isEvent As Boolean) As String
            ' Four values are packed in declared order: startDate, parentId, vendorId, isEvent. A
            ' call with a date, 42, "V1" and True becomes {date, 42, "V1", True}, and each
            ' position maps to the element of the same name.
            Dim results() As Object = Me.Invoke("SaveMonitoringVisitCompleted", New Object() {startDate, parentId, vendorId, isEvent})
            ' The String reply is returned directly. Any service-side error arrives as an
            ' exception from Invoke, before this line.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveMonitoringVisitCompleted(ByVal startDate As Date, ByVal parentId As Integer, ByVal vendorId As String, ByVal isEvent As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form builds the identical four-element array, so the sync and async paths
            ' send the same request body.
            Return Me.BeginInvoke("SaveMonitoringVisitCompleted", New Object() {startDate, parentId, vendorId, isEvent}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveMonitoringVisitCompleted(ByVal asyncResult As System.IAsyncResult) As String
            ' The IAsyncResult must come from BeginSaveMonitoringVisitCompleted. EndInvoke waits
            ' if the call has not finished yet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Only the first result slot is read and cast to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveMonitoringVisitCompletedAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal vendorId As String, ByVal isEvent As Boolean)
            ' Forwards all four arguments with a Nothing userState.
            Me.SaveMonitoringVisitCompletedAsync(startDate, parentId, vendorId, isEvent, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveMonitoringVisitCompletedAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal vendorId As String, ByVal isEvent As Boolean, ByVal userState As Object)
            ' The delegate is created lazily on the first Async call for this operation.
            If (Me.SaveMonitoringVisitCompletedOperationCompleted Is Nothing) Then
                Me.SaveMonitoringVisitCompletedOperationCompleted = AddressOf Me.OnSaveMonitoringVisitCompletedOperationCompleted
            End If
            ' The argument order matches the synchronous SaveMonitoringVisitCompleted exactly.
            ' Reordering here would silently send mismatched values instead of failing.
            Me.InvokeAsync("SaveMonitoringVisitCompleted", New Object() {startDate, parentId, vendorId, isEvent}, Me.SaveMonitoringVisitCompletedOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveMonitoringVisitCompletedOperationCompleted(ByVal arg As Object)
            ' The backing field of the SaveMonitoringVisitCompletedCompleted event is checked. The
            ' doubled "Completed" comes from the operation name plus the event suffix.
            If (Not (Me.SaveMonitoringVisitCompletedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event args carry the raw results array along with the error,
                ' cancellation flag and userState.
                RaiseEvent SaveMonitoringVisitCompletedCompleted(Me, New SaveMonitoringVisitCompletedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveScanDocumentActivity", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveScanDocumentActivity(ByVal startDate As Date, ByVal parentId As Integer, ByVal vendorId As String, ByVal isEvent As Boolean) As String
            ' Takes the same parameter list as SaveMonitoringVisitCompleted but sends it under the
            ' SaveScanDocumentActivity action. The service method name alone decides which
            ' operation handles the values.
            Dim results() As Object = Me.Invoke("SaveScanDocumentActivity", New Object() {startDate, parentId, vendorId, isEvent})
            ' Returns the service's String reply for the scan-document save.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveScanDocumentActivity(ByVal startDate As Date, ByVal parentId As Integer, ByVal vendorId As String, ByVal isEvent As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same four-element argument array in the same order.
            Return Me.BeginInvoke("SaveScanDocumentActivity", New Object() {startDate, parentId, vendorId, isEvent}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveScanDocumentActivity(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the BeginSaveScanDocumentActivity call. Faults from the service are thrown
            ' here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The String result sits in slot 0 of the unwrapped response.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveScanDocumentActivityAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal vendorId As String, ByVal isEvent As Boolean)
            ' Forwards with Nothing as userState.
            Me.SaveScanDocumentActivityAsync(startDate, parentId, vendorId, isEvent, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveScanDocumentActivityAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal vendorId As String, ByVal isEvent As Boolean, ByVal userState As Object)
            ' The delegate is created once, then reused for every later
            ' SaveScanDocumentActivityAsync call.
            If (Me.SaveScanDocumentActivityOperationCompleted Is Nothing) Then
                Me.SaveScanDocumentActivityOperationCompleted = AddressOf Me.OnSaveScanDocumentActivityOperationCompleted
            End If
            ' Sends startDate, parentId, vendorId and isEvent positionally. Completion is routed
            ' to OnSaveScanDocumentActivityOperationCompleted.
            Me.InvokeAsync("SaveScanDocumentActivity", New Object() {startDate, parentId, vendorId, isEvent}, Me.SaveScanDocumentActivityOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveScanDocumentActivityOperationCompleted(ByVal arg As Object)
            ' The completion is dropped when no SaveScanDocumentActivityCompleted handler is
            ' attached.
            If (Not (Me.SaveScanDocumentActivityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the operation-specific event with the outcome copied from the base class
                ' args.
                RaiseEvent SaveScanDocumentActivityCompleted(Me, New SaveScanDocumentActivityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorEvent", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetVendorEvent(ByVal EventId As Integer) As String
            ' The single integer EventId is the only request parameter. For example, 7 is sent as
            ' {7}.
            Dim results() As Object = Me.Invoke("GetVendorEvent", New Object() {EventId})
            ' Returns the service's String description of the requested event. An unknown id is
            ' handled entirely by the service, not by this proxy.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorEvent(ByVal EventId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of GetVendorEvent. The IAsyncResult identifies this call to
            ' EndGetVendorEvent.
            Return Me.BeginInvoke("GetVendorEvent", New Object() {EventId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorEvent(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until GetVendorEvent finishes and rethrows any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorEventAsync(ByVal EventId As Integer)
            ' Forwards EventId with a Nothing userState.
            Me.GetVendorEventAsync(EventId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorEventAsync(ByVal EventId As Integer, ByVal userState As Object)
            ' The delegate field is set only if still Nothing, so one delegate instance serves all
            ' calls.
            If (Me.GetVendorEventOperationCompleted Is Nothing) Then
                Me.GetVendorEventOperationCompleted = AddressOf Me.OnGetVendorEventOperationCompleted
            End If
            ' The one-element array must stay aligned with the synchronous GetVendorEvent
            ' parameter list.
            Me.InvokeAsync("GetVendorEvent", New Object() {EventId}, Me.GetVendorEventOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorEventOperationCompleted(ByVal arg As Object)
            ' No event args are built unless a GetVendorEventCompleted subscriber exists.
            If (Not (Me.GetVendorEventCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The userState supplied to GetVendorEventAsync comes back unchanged in the event
                ' args.
                RaiseEvent GetVendorEventCompleted(Me, New GetVendorEventCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetInvAuditDatasetForFoodItemExcelExport", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInvAuditDatasetForFoodItemExcelExport() As String
            ' Parameterless request, sent as a zero-length array. The whole result comes back as a
            ' single String rather than a DataSet object.
            Dim results() As Object = Me.Invoke("GetInvAuditDatasetForFoodItemExcelExport", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInvAuditDatasetForFoodItemExcelExport(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the food-item export query with no arguments.
            Return Me.BeginInvoke("GetInvAuditDatasetForFoodItemExcelExport", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInvAuditDatasetForFoodItemExcelExport(ByVal asyncResult As System.IAsyncResult) As String
            ' Unwraps the reply of BeginGetInvAuditDatasetForFoodItemExcelExport, waiting if it is
            ' still running.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInvAuditDatasetForFoodItemExcelExportAsync()
            ' Forwards with Nothing as userState.
            Me.GetInvAuditDatasetForFoodItemExcelExportAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInvAuditDatasetForFoodItemExcelExportAsync(ByVal userState As Object)
            ' The delegate is created on first Async use for this export operation.
            If (Me.GetInvAuditDatasetForFoodItemExcelExportOperationCompleted Is Nothing) Then
                Me.GetInvAuditDatasetForFoodItemExcelExportOperationCompleted = AddressOf Me.OnGetInvAuditDatasetForFoodItemExcelExportOperationCompleted
            End If
            ' The empty argument array matches the synchronous form. The reply is delivered
            ' through OnGetInvAuditDatasetForFoodItemExcelExportOperationCompleted.
            Me.InvokeAsync("GetInvAuditDatasetForFoodItemExcelExport", New Object(-1) {}, Me.GetInvAuditDatasetForFoodItemExcelExportOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInvAuditDatasetForFoodItemExcelExportOperationCompleted(ByVal arg As Object)
            ' The export result is discarded when nobody is subscribed to the completed event.
            If (Not (Me.GetInvAuditDatasetForFoodItemExcelExportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the results, error, cancellation flag and userState into the
                ' export-specific args type.
                RaiseEvent GetInvAuditDatasetForFoodItemExcelExportCompleted(Me, New GetInvAuditDatasetForFoodItemExcelExportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetInvAuditDatasetForUPCExcelExport", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetInvAuditDatasetForUPCExcelExport() As String
            ' This is the UPC counterpart of the food-item export: also parameterless, but a
            ' separate SOAP action with its own String reply.
            Dim results() As Object = Me.Invoke("GetInvAuditDatasetForUPCExcelExport", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInvAuditDatasetForUPCExcelExport(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with an empty argument array.
            Return Me.BeginInvoke("GetInvAuditDatasetForUPCExcelExport", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInvAuditDatasetForUPCExcelExport(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke returns the results array for the UPC export, or throws the call's
            ' failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInvAuditDatasetForUPCExcelExportAsync()
            ' Forwards with Nothing as userState.
            Me.GetInvAuditDatasetForUPCExcelExportAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInvAuditDatasetForUPCExcelExportAsync(ByVal userState As Object)
            ' The lazy delegate creation keeps one reused callback for this operation.
            If (Me.GetInvAuditDatasetForUPCExcelExportOperationCompleted Is Nothing) Then
                Me.GetInvAuditDatasetForUPCExcelExportOperationCompleted = AddressOf Me.OnGetInvAuditDatasetForUPCExcelExportOperationCompleted
            End If
            ' Starts the UPC export asynchronously. The completion goes to
            ' OnGetInvAuditDatasetForUPCExcelExportOperationCompleted.
            Me.InvokeAsync("GetInvAuditDatasetForUPCExcelExport", New Object(-1) {}, Me.GetInvAuditDatasetForUPCExcelExportOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInvAuditDatasetForUPCExcelExportOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the UPC export completion has no effect.
            If (Not (Me.GetInvAuditDatasetForUPCExcelExportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the UPC export event carrying the base class's outcome fields.
                RaiseEvent GetInvAuditDatasetForUPCExcelExportCompleted(Me, New GetInvAuditDatasetForUPCExcelExportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetInventoryAuditByEventID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetInventoryAuditByEventID(ByVal EventID As Integer) As String
            ' Sends EventID as the sole parameter. For example, 15 becomes {15}, mapped to the
            ' EventID element.
            Dim results() As Object = Me.Invoke("GetInventoryAuditByEventID", New Object() {EventID})
            ' The audit data for that event is returned as one String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInventoryAuditByEventID(ByVal EventID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of GetInventoryAuditByEventID with the same one-element argument array.
            Return Me.BeginInvoke("GetInventoryAuditByEventID", New Object() {EventID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInventoryAuditByEventID(ByVal asyncResult As System.IAsyncResult) As String
            ' Must be paired with the IAsyncResult from BeginGetInventoryAuditByEventID. It blocks
            ' until that call completes.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInventoryAuditByEventIDAsync(ByVal EventID As Integer)
            ' Forwards EventID with a Nothing userState.
            Me.GetInventoryAuditByEventIDAsync(EventID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInventoryAuditByEventIDAsync(ByVal EventID As Integer, ByVal userState As Object)
            ' The delegate is created only on the first call, then shared by all later calls for
            ' this operation.
            If (Me.GetInventoryAuditByEventIDOperationCompleted Is Nothing) Then
                Me.GetInventoryAuditByEventIDOperationCompleted = AddressOf Me.OnGetInventoryAuditByEventIDOperationCompleted
            End If
            ' The parameter array order mirrors the synchronous method. The result arrives through
            ' OnGetInventoryAuditByEventIDOperationCompleted.
            Me.InvokeAsync("GetInventoryAuditByEventID", New Object() {EventID}, Me.GetInventoryAuditByEventIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInventoryAuditByEventIDOperationCompleted(ByVal arg As Object)
            ' Completion is ignored when no GetInventoryAuditByEventIDCompleted handler is
            ' attached.
            If (Not (Me.GetInventoryAuditByEventIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers read Error and Cancelled first, since Results is only meaningful
                ' when the call succeeded.
                RaiseEvent GetInventoryAuditByEventIDCompleted(Me, New GetInventoryAuditByEventIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
