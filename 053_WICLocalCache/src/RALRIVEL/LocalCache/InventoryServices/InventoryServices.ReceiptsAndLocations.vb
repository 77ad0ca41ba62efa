' Wraps remote inventory operations as calls on a SOAP client, and every call returns the
' service's reply as a string. The operations cover item receipt, prior received quantities,
' report and list queries, location allocation, deletion and saving, package configuration checks,
' activity checks and inventory deletion. Each operation comes in up to three forms: a blocking
' call through Invoke, a Begin/End pair built on BeginInvoke and EndInvoke, and an event-based
' Async overload whose private completion handler raises the matching Completed event. All forms
' of one operation must use the same operation name and argument order. Each Async form reuses one
' lazily created callback delegate, which is kept in a field on the instance.
Option Strict Off
Option Explicit On

Imports WIC.LocalCache
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Global.WIC.LocalCache.InventoryServices

    Partial Public Class InventoryServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        '''<remarks/>
        Public Function BeginGetBFInventoryInfo(ByVal subClass() As String, ByVal productIds() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request without blocking and hands back the IAsyncResult that
            ' EndGetBFInventoryInfo needs later. asyncState is returned to the caller untouched
            ' and never reaches the service. The two arrays are listed in parameter order because
            ' the proxy matches the object array to the operation's parameters by position.
            Return Me.BeginInvoke("GetBFInventoryInfo", New Object() {subClass, productIds}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetBFInventoryInfo(ByVal asyncResult As System.IAsyncResult) As String
            ' If the request is still running, EndInvoke blocks until the reply arrives. It also
            ' rethrows here any SOAP fault or transport failure from the request, so the callback
            ' itself sees no exception.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 of the result array is the operation's return value. If the service sends
            ' no value, the cast gives Nothing instead of throwing.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetBFInventoryInfoAsync(ByVal subClass() As String, ByVal productIds() As String)
            ' This overload passes a Nothing user state, so the caller cannot target this call
            ' with CancelAsync and cannot tell it apart from other pending calls when the
            ' Completed event fires.
            Me.GetBFInventoryInfoAsync(subClass, productIds, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetBFInventoryInfoAsync(ByVal subClass() As String, ByVal productIds() As String, ByVal userState As Object)
            ' The completion delegate is built on first use and kept in a field. Every later call
            ' on this instance reuses it instead of creating a new delegate.
            If (Me.GetBFInventoryInfoOperationCompleted Is Nothing) Then
                Me.GetBFInventoryInfoOperationCompleted = AddressOf Me.OnGetBFInventoryInfoOperationCompleted
            End If
            ' InvokeAsync returns at once. When the call finishes, the framework posts the cached
            ' callback to the synchronization context that was current at this point, such as a UI
            ' thread. The reply, error or cancellation arrives there.
            Me.InvokeAsync("GetBFInventoryInfo", New Object() {subClass, productIds}, Me.GetBFInventoryInfoOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' The parameter is typed Object because the completion callback is a SendOrPostCallback,
        ''' whose only argument is Object.
        ''' </summary>
        Private Sub OnGetBFInventoryInfoOperationCompleted(ByVal arg As Object)
            ' Tests the event's hidden backing field so that event arguments are only built when a
            ' handler is attached. With no handlers the outcome of the call is simply dropped.
            If (Not (Me.GetBFInventoryInfoCompletedEvent) Is Nothing) Then
                ' The framework passes an InvokeCompletedEventArgs to this callback. Any other
                ' argument type would make this cast throw InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. After a
                ' failed or cancelled call, Error or Cancelled is set, and handlers need to check
                ' them before using any result.
                RaiseEvent GetBFInventoryInfoCompleted(Me, New GetBFInventoryInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/InventoryServices/MarkItemReceived", RequestNamespace:="http://localhost/Ralrivel.Services/InventoryServices", ResponseNamespace:="http://localhost/Ralrivel.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function MarkItemReceived(ByVal orderItemReceivedXml As String, ByVal orderItemXml As String, ByVal orderRequestStatus As String) As String
            ' Blocks until the reply arrives. A SOAP fault is thrown as SoapException and a
            ' network failure as WebException, both from this call. The three strings go out in
            ' signature order, so swapping two of them would still compile but send the wrong
            ' values.
            Dim results() As Object = Me.Invoke("MarkItemReceived", New Object() {orderItemReceivedXml, orderItemXml, orderRequestStatus})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginMarkItemReceived(ByVal orderItemReceivedXml As String, ByVal orderItemXml As String, ByVal orderRequestStatus As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same request as MarkItemReceived without blocking. The three strings must
            ' appear in the same order as in the blocking form, because both forms target the same
            ' operation.
            Return Me.BeginInvoke("MarkItemReceived", New Object() {orderItemReceivedXml, orderItemXml, orderRequestStatus}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndMarkItemReceived(ByVal asyncResult As System.IAsyncResult) As String
            ' Pass only the IAsyncResult returned by BeginMarkItemReceived. Any failure from that
            ' request is raised at this point.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub MarkItemReceivedAsync(ByVal orderItemReceivedXml As String, ByVal orderItemXml As String, ByVal orderRequestStatus As String)
            ' Forwards to the four-argument overload with a Nothing user state.
            Me.MarkItemReceivedAsync(orderItemReceivedXml, orderItemXml, orderRequestStatus, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub MarkItemReceivedAsync(ByVal orderItemReceivedXml As String, ByVal orderItemXml As String, ByVal orderRequestStatus As String, ByVal userState As Object)
            ' One delegate field serves every MarkItemReceivedAsync call made on this instance,
            ' however many are pending.
            If (Me.MarkItemReceivedOperationCompleted Is Nothing) Then
                Me.MarkItemReceivedOperationCompleted = AddressOf Me.OnMarkItemReceivedOperationCompleted
            End If
            ' Several calls can be in flight at once. Each call's userState comes back in its
            ' Completed event, and that is how a handler matches a reply to its request.
            Me.InvokeAsync("MarkItemReceived", New Object() {orderItemReceivedXml, orderItemXml, orderRequestStatus}, Me.MarkItemReceivedOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs once for each finished MarkItemReceivedAsync call, whether it succeeded, failed or
        ''' was cancelled.
        ''' </summary>
        Private Sub OnMarkItemReceivedOperationCompleted(ByVal arg As Object)
            If (Not (Me.MarkItemReceivedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MarkItemReceivedCompleted(Me, New MarkItemReceivedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/InventoryServices/GetPriorQuantityReceived", RequestNamespace:="http://localhost/Ralrivel.Services/InventoryServices", ResponseNamespace:="http://localhost/Ralrivel.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function GetPriorQuantityReceived(ByVal orderRequestId As Integer, ByVal orderItemId As Integer) As String
            ' The two integers are boxed into the argument array. For example,
            ' GetPriorQuantityReceived(12, 7) sends orderRequestId 12 and orderItemId 7 and
            ' returns the string from the service's response.
            Dim results() As Object = Me.Invoke("GetPriorQuantityReceived", New Object() {orderRequestId, orderItemId})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetPriorQuantityReceived(ByVal orderRequestId As Integer, ByVal orderItemId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' If callback is Nothing, the caller must wait on or poll the returned IAsyncResult
            ' before calling EndGetPriorQuantityReceived.
            Return Me.BeginInvoke("GetPriorQuantityReceived", New Object() {orderRequestId, orderItemId}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetPriorQuantityReceived(ByVal asyncResult As System.IAsyncResult) As String
            ' Failures of the request are raised here, not when the Begin call is made.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetPriorQuantityReceivedAsync(ByVal orderRequestId As Integer, ByVal orderItemId As Integer)
            ' Forwards to the three-argument overload with a Nothing user state.
            Me.GetPriorQuantityReceivedAsync(orderRequestId, orderItemId, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetPriorQuantityReceivedAsync(ByVal orderRequestId As Integer, ByVal orderItemId As Integer, ByVal userState As Object)
            If (Me.GetPriorQuantityReceivedOperationCompleted Is Nothing) Then
                Me.GetPriorQuantityReceivedOperationCompleted = AddressOf Me.OnGetPriorQuantityReceivedOperationCompleted
            End If
            ' Uses the same positional order as the blocking form. Swapping the two integers would
            ' still compile but would ask about a different request and item pair.
            Me.InvokeAsync("GetPriorQuantityReceived", New Object() {orderRequestId, orderItemId}, Me.GetPriorQuantityReceivedOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Converts the framework's completion data into the typed event for this operation.
        ''' </summary>
        Private Sub OnGetPriorQuantityReceivedOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPriorQuantityReceivedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPriorQuantityReceivedCompleted(Me, New GetPriorQuantityReceivedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/InventoryServices/GetBFInventoryConsignedReportListItems", RequestNamespace:="http://localhost/Ralrivel.Services/InventoryServices", ResponseNamespace:="http://localhost/Ralrivel.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function GetBFInventoryConsignedReportListItems(ByVal clinicArray() As String, ByVal productArray() As String, ByVal fromDate As Date, ByVal toDate As Date) As String
            ' The arrays and dates are serialized as literal XML elements. fromDate and toDate are
            ' written as xsd:dateTime, so each value's DateTimeKind decides whether a time zone
            ' offset appears in the request.
            Dim results() As Object = Me.Invoke("GetBFInventoryConsignedReportListItems", New Object() {clinicArray, productArray, fromDate, toDate})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetBFInventoryConsignedReportListItems(ByVal clinicArray() As String, ByVal productArray() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Takes the same four values as the blocking form, followed by the callback and state.
            ' Neither of those two is sent to the service.
            Return Me.BeginInvoke("GetBFInventoryConsignedReportListItems", New Object() {clinicArray, productArray, fromDate, toDate}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetBFInventoryConsignedReportListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the report string once the request started by
            ' BeginGetBFInventoryConsignedReportListItems has finished.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetBFInventoryConsignedReportListItemsAsync(ByVal clinicArray() As String, ByVal productArray() As String, ByVal fromDate As Date, ByVal toDate As Date)
            ' A Nothing user state here means this call cannot be cancelled on its own.
            Me.GetBFInventoryConsignedReportListItemsAsync(clinicArray, productArray, fromDate, toDate, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetBFInventoryConsignedReportListItemsAsync(ByVal clinicArray() As String, ByVal productArray() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            ' The handler is created once per instance and reused by every later call.
            If (Me.GetBFInventoryConsignedReportListItemsOperationCompleted Is Nothing) Then
                Me.GetBFInventoryConsignedReportListItemsOperationCompleted = AddressOf Me.OnGetBFInventoryConsignedReportListItemsOperationCompleted
            End If
            ' Sends the same four-element array, in the same order, as the blocking form.
            Me.InvokeAsync("GetBFInventoryConsignedReportListItems", New Object() {clinicArray, productArray, fromDate, toDate}, Me.GetBFInventoryConsignedReportListItemsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Does nothing visible unless a handler is subscribed to
        ''' GetBFInventoryConsignedReportListItemsCompleted.
        ''' </summary>
        Private Sub OnGetBFInventoryConsignedReportListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBFInventoryConsignedReportListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBFInventoryConsignedReportListItemsCompleted(Me, New GetBFInventoryConsignedReportListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/InventoryServices/GetAllBFInventoryListItems", RequestNamespace:="http://localhost/Ralrivel.Services/InventoryServices", ResponseNamespace:="http://localhost/Ralrivel.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function GetAllBFInventoryListItems() As String
            ' New Object(-1) {} declares an array whose upper bound is -1, which means zero
            ' elements. The proxy receives an empty argument list because this operation has no
            ' parameters.
            Dim results() As Object = Me.Invoke("GetAllBFInventoryListItems", New Object(-1) {})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetAllBFInventoryListItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passes the same empty argument array. Only the callback and state make this
            ' different from the blocking call.
            Return Me.BeginInvoke("GetAllBFInventoryListItems", New Object(-1) {}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetAllBFInventoryListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetAllBFInventoryListItemsAsync()
            ' Passes Nothing as the user state, so this call cannot be singled out by CancelAsync.
            Me.GetAllBFInventoryListItemsAsync(Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetAllBFInventoryListItemsAsync(ByVal userState As Object)
            If (Me.GetAllBFInventoryListItemsOperationCompleted Is Nothing) Then
                Me.GetAllBFInventoryListItemsOperationCompleted = AddressOf Me.OnGetAllBFInventoryListItemsOperationCompleted
            End If
            ' The empty array keeps the same argument shape as the synchronous and Begin forms.
            Me.InvokeAsync("GetAllBFInventoryListItems", New Object(-1) {}, Me.GetAllBFInventoryListItemsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises GetAllBFInventoryListItemsCompleted only when at least one handler is attached.
        ''' </summary>
        Private Sub OnGetAllBFInventoryListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllBFInventoryListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllBFInventoryListItemsCompleted(Me, New GetAllBFInventoryListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/InventoryServices/IsInventoryLocationAllocated", RequestNamespace:="http://localhost/Ralrivel.Services/InventoryServices", ResponseNamespace:="http://localhost/Ralrivel.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function IsInventoryLocationAllocated(ByVal inventoryLocationId As Integer) As String
            ' The answer comes back as a string, not a Boolean. No conversion happens here, so
            ' callers must read its contents themselves.
            Dim results() As Object = Me.Invoke("IsInventoryLocationAllocated", New Object() {inventoryLocationId})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginIsInventoryLocationAllocated(ByVal inventoryLocationId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the single boxed location id and returns immediately.
            Return Me.BeginInvoke("IsInventoryLocationAllocated", New Object() {inventoryLocationId}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndIsInventoryLocationAllocated(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub IsInventoryLocationAllocatedAsync(ByVal inventoryLocationId As Integer)
            ' Forwards to the two-argument overload with a Nothing user state.
            Me.IsInventoryLocationAllocatedAsync(inventoryLocationId, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub IsInventoryLocationAllocatedAsync(ByVal inventoryLocationId As Integer, ByVal userState As Object)
            If (Me.IsInventoryLocationAllocatedOperationCompleted Is Nothing) Then
                Me.IsInventoryLocationAllocatedOperationCompleted = AddressOf Me.OnIsInventoryLocationAllocatedOperationCompleted
            End If
            ' Completion is reported through IsInventoryLocationAllocatedCompleted, on the context
            ' that was current when this call was made.
            Me.InvokeAsync("IsInventoryLocationAllocated", New Object() {inventoryLocationId}, Me.IsInventoryLocationAllocatedOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs once for each finished call. When a cancelled call lands here, Cancelled is True in
        ''' the event arguments.
        ''' </summary>
        Private Sub OnIsInventoryLocationAllocatedOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsInventoryLocationAllocatedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsInventoryLocationAllocatedCompleted(Me, New IsInventoryLocationAllocatedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/InventoryServices/DeleteInventoryLocation", RequestNamespace:="http://localhost/Ralrivel.Services/InventoryServices", ResponseNamespace:="http://localhost/Ralrivel.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function DeleteInventoryLocation(ByVal inventoryLocationId As Integer) As String
            ' Sends only the location id. Whatever the service decides about an allocated or
            ' unknown location reaches the caller as the returned string or as a thrown exception.
            Dim results() As Object = Me.Invoke("DeleteInventoryLocation", New Object() {inventoryLocationId})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginDeleteInventoryLocation(ByVal inventoryLocationId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same single-element argument array as the blocking DeleteInventoryLocation.
            Return Me.BeginInvoke("DeleteInventoryLocation", New Object() {inventoryLocationId}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndDeleteInventoryLocation(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub DeleteInventoryLocationAsync(ByVal inventoryLocationId As Integer)
            ' This overload has no user state, so callers cannot tell several pending deletions
            ' apart in the Completed event.
            Me.DeleteInventoryLocationAsync(inventoryLocationId, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub DeleteInventoryLocationAsync(ByVal inventoryLocationId As Integer, ByVal userState As Object)
            If (Me.DeleteInventoryLocationOperationCompleted Is Nothing) Then
                Me.DeleteInventoryLocationOperationCompleted = AddressOf Me.OnDeleteInventoryLocationOperationCompleted
            End If
            ' A userState passed here can later be handed to CancelAsync to abandon only this
            ' deletion request.
            Me.InvokeAsync("DeleteInventoryLocation", New Object() {inventoryLocationId}, Me.DeleteInventoryLocationOperationCompleted, userState)
        End Sub

        Private Sub OnDeleteInventoryLocationOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteInventoryLocationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteInventoryLocationCompleted(Me, New DeleteInventoryLocationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/InventoryServices/SaveInventoryLocation", RequestNamespace:="http://localhost/Ralrivel.Services/InventoryServices", ResponseNamespace:="http://localhost/Ralrivel.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function SaveInventoryLocation(ByVal inventoryLocationXml As String) As String
            ' The XML arrives as an ordinary string parameter. The serializer escapes its markup
            ' and sends it as text inside the request element, not as child elements.
            Dim results() As Object = Me.Invoke("SaveInventoryLocation", New Object() {inventoryLocationXml})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginSaveInventoryLocation(ByVal inventoryLocationXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same one-string argument array as SaveInventoryLocation without waiting
            ' for the reply.
            Return Me.BeginInvoke("SaveInventoryLocation", New Object() {inventoryLocationXml}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndSaveInventoryLocation(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub SaveInventoryLocationAsync(ByVal inventoryLocationXml As String)
            ' Forwards to the two-argument overload with a Nothing user state.
            Me.SaveInventoryLocationAsync(inventoryLocationXml, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SaveInventoryLocationAsync(ByVal inventoryLocationXml As String, ByVal userState As Object)
            ' The save handler is created once and shared by every SaveInventoryLocationAsync call
            ' on this instance.
            If (Me.SaveInventoryLocationOperationCompleted Is Nothing) Then
                Me.SaveInventoryLocationOperationCompleted = AddressOf Me.OnSaveInventoryLocationOperationCompleted
            End If
            ' Any failure, whether a SOAP fault or a network error, is not thrown here. It is
            ' reported later in the Error property of the Completed event.
            Me.InvokeAsync("SaveInventoryLocation", New Object() {inventoryLocationXml}, Me.SaveInventoryLocationOperationCompleted, userState)
        End Sub

        Private Sub OnSaveInventoryLocationOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveInventoryLocationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveInventoryLocationCompleted(Me, New SaveInventoryLocationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/InventoryServices/IsOrderPackageConfigurationExi" & _
            "sts", RequestNamespace:="http://localhost/Ralrivel.Services/InventoryServices", ResponseNamespace:="http://localhost/Ralrivel.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function IsOrderPackageConfigurationExists(ByVal productId As Integer, ByVal packageCode As String) As String
            ' The argument array holds two different types: productId is boxed as an Integer and
            ' packageCode stays a String. They are sent in signature order.
            Dim results() As Object = Me.Invoke("IsOrderPackageConfigurationExists", New Object() {productId, packageCode})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginIsOrderPackageConfigurationExists(ByVal productId As Integer, ByVal packageCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The integer goes first and the string second, matching the blocking form.
            Return Me.BeginInvoke("IsOrderPackageConfigurationExists", New Object() {productId, packageCode}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndIsOrderPackageConfigurationExists(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub IsOrderPackageConfigurationExistsAsync(ByVal productId As Integer, ByVal packageCode As String)
            ' Forwards to the three-argument overload with a Nothing user state.
            Me.IsOrderPackageConfigurationExistsAsync(productId, packageCode, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub IsOrderPackageConfigurationExistsAsync(ByVal productId As Integer, ByVal packageCode As String, ByVal userState As Object)
            If (Me.IsOrderPackageConfigurationExistsOperationCompleted Is Nothing) Then
                Me.IsOrderPackageConfigurationExistsOperationCompleted = AddressOf Me.OnIsOrderPackageConfigurationExistsOperationCompleted
            End If
            ' Uses the same name string as the blocking form. A typo here would not be caught at
            ' compile time and would only fail when the call runs.
            Me.InvokeAsync("IsOrderPackageConfigurationExists", New Object() {productId, packageCode}, Me.IsOrderPackageConfigurationExistsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' The handler builds IsOrderPackageConfigurationExistsCompletedEventArgs from the four
        ''' framework values without looking at them.
        ''' </summary>
        Private Sub OnIsOrderPackageConfigurationExistsOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsOrderPackageConfigurationExistsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsOrderPackageConfigurationExistsCompleted(Me, New IsOrderPackageConfigurationExistsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/InventoryServices/HasInventoryActivity", RequestNamespace:="http://localhost/Ralrivel.Services/InventoryServices", ResponseNamespace:="http://localhost/Ralrivel.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function HasInventoryActivity(ByVal inventoryItemId As Integer) As String
            ' Sends the single item id and returns the service's reply as a string. It is not
            ' converted to a Boolean here.
            Dim results() As Object = Me.Invoke("HasInventoryActivity", New Object() {inventoryItemId})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginHasInventoryActivity(ByVal inventoryItemId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The APM form of HasInventoryActivity. The returned IAsyncResult must later be passed
            ' to EndHasInventoryActivity.
            Return Me.BeginInvoke("HasInventoryActivity", New Object() {inventoryItemId}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndHasInventoryActivity(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub HasInventoryActivityAsync(ByVal inventoryItemId As Integer)
            ' Forwards to the two-argument overload with a Nothing user state.
            Me.HasInventoryActivityAsync(inventoryItemId, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub HasInventoryActivityAsync(ByVal inventoryItemId As Integer, ByVal userState As Object)
            If (Me.HasInventoryActivityOperationCompleted Is Nothing) Then
                Me.HasInventoryActivityOperationCompleted = AddressOf Me.OnHasInventoryActivityOperationCompleted
            End If
            ' Shares the cached HasInventoryActivity completion delegate and passes the caller's
            ' userState through for matching.
            Me.InvokeAsync("HasInventoryActivity", New Object() {inventoryItemId}, Me.HasInventoryActivityOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs on the synchronization context captured when HasInventoryActivityAsync was called.
        ''' </summary>
        Private Sub OnHasInventoryActivityOperationCompleted(ByVal arg As Object)
            If (Not (Me.HasInventoryActivityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent HasInventoryActivityCompleted(Me, New HasInventoryActivityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/InventoryServices/DeleteInventory", RequestNamespace:="http://localhost/Ralrivel.Services/InventoryServices", ResponseNamespace:="http://localhost/Ralrivel.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function DeleteInventory(ByVal inventoryId As Integer) As String
            ' Blocking call: the calling thread waits until the service replies or the request
            ' throws.
            Dim results() As Object = Me.Invoke("DeleteInventory", New Object() {inventoryId})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginDeleteInventory(ByVal inventoryId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the single boxed inventory id without blocking.
            Return Me.BeginInvoke("DeleteInventory", New Object() {inventoryId}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndDeleteInventory(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure from the matching BeginDeleteInventory request and otherwise
            ' returns element 0 of the results as a string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub DeleteInventoryAsync(ByVal inventoryId As Integer)
            ' Forwards to the overload that takes a user state, passing Nothing, like the other
            ' convenience Async overloads.
            Me.DeleteInventoryAsync(inventoryId, Nothing)
        End Sub

    End Class

End Namespace
