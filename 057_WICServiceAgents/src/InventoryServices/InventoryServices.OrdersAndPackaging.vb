' Client-side SOAP proxy calls for an inventory web service, covering order items, order requests,
' order packaging, packaging configurations, suppliers, products and a pending-receipts list, with
' each operation offered in three calling styles. The blocking function sends its arguments
' through SoapHttpClientProtocol.Invoke and converts the first element of the reply array to
' String. The Begin/End pair does the same through the IAsyncResult pattern. The Async overloads
' use InvokeAsync and report back through a per-operation completed event. Each Async overload
' creates its completion delegate on first use and stores it in a field that later calls share;
' the matching private handler repackages the base class's InvokeCompletedEventArgs into that
' operation's own event-args type.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace InventoryServices
    
    Partial Public Class InventoryServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub GetOrderPackagingAsync(ByVal productId As Integer, ByVal packaging As String, ByVal userState As Object)
            ' The completion delegate is created only on the first GetOrderPackagingAsync call and
            ' kept in this field, so later calls reuse the same instance instead of allocating a
            ' new delegate each time.
            If (Me.GetOrderPackagingOperationCompleted Is Nothing) Then
                Me.GetOrderPackagingOperationCompleted = AddressOf Me.OnGetOrderPackagingOperationCompleted
            End If
            ' The arguments go out in the order productId, then packaging. InvokeAsync finds the
            ' web method by the name string and serializes the array against that method's
            ' parameter list, so both the name and the order must match it. userState is passed
            ' through unchanged to the completed event, which lets a caller tell overlapping
            ' requests apart.
            Me.InvokeAsync("GetOrderPackaging", New Object() {productId, packaging}, Me.GetOrderPackagingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous call ends. Under the event-based pattern it is posted through
        ''' the AsyncOperation captured when the call started, so a call begun on a UI thread
        ''' completes back on that thread.
        ''' </summary>
        Private Sub OnGetOrderPackagingOperationCompleted(ByVal arg As Object)
            ' GetOrderPackagingCompletedEvent is the hidden backing field that Visual Basic
            ' creates for the GetOrderPackagingCompleted event. It is Nothing while no handler is
            ' attached, and in that case the reply, including any error, is discarded without
            ' notice.
            If (Not (Me.GetOrderPackagingCompletedEvent) Is Nothing) Then
                ' The base class passes an InvokeCompletedEventArgs here. Results is the raw reply
                ' array, Error holds any exception thrown by the call, and Cancelled reports
                ' whether CancelAsync stopped it.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four values are forwarded unchanged, so a handler has to check Error and
                ' Cancelled before it relies on the result.
                RaiseEvent GetOrderPackagingCompleted(Me, New GetOrderPackagingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/SaveOrderItem", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveOrderItem(ByVal orderItemXml As String) As String
            ' Invoke blocks until the reply arrives. A SOAP fault is raised as a SoapException and
            ' a transport failure as a WebException, so no value is returned in either case.
            ' Because the attribute sets wrapped literal style, orderItemXml is sent as one string
            ' element inside a SaveOrderItem wrapper, and any XML text in it is escaped as
            ' character data rather than embedded as markup.
            Dim results() As Object = Me.Invoke("SaveOrderItem", New Object() {orderItemXml})
            ' The reply array has one slot per return value. This operation has only its return
            ' value, which sits at index 0, and CType turns that Object into the String the caller
            ' receives.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveOrderItem(ByVal orderItemXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same SaveOrderItem request without blocking and returns the IAsyncResult
            ' that EndSaveOrderItem needs. callback fires once the reply is in, and asyncState is
            ' exposed as IAsyncResult.AsyncState.
            Return Me.BeginInvoke("SaveOrderItem", New Object() {orderItemXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveOrderItem(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call has not finished and rethrows any exception raised while
            ' it ran, so failures started by BeginSaveOrderItem appear here rather than at the
            ' Begin call. It must be given the IAsyncResult returned by the matching Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveOrderItemAsync(ByVal orderItemXml As String)
            ' Passing Nothing as userState means the completed event later reports UserState as
            ' Nothing, so callers running several saves at once should use the two-argument
            ' overload instead.
            Me.SaveOrderItemAsync(orderItemXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveOrderItemAsync(ByVal orderItemXml As String, ByVal userState As Object)
            ' Same first-use delegate caching as the other Async overloads; only the first call
            ' ever assigns this field.
            If (Me.SaveOrderItemOperationCompleted Is Nothing) Then
                Me.SaveOrderItemOperationCompleted = AddressOf Me.OnSaveOrderItemOperationCompleted
            End If
            ' Returns at once. The reply comes back later through
            ' OnSaveOrderItemOperationCompleted, which raises SaveOrderItemCompleted.
            Me.InvokeAsync("SaveOrderItem", New Object() {orderItemXml}, Me.SaveOrderItemOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for SaveOrderItemAsync. It does nothing unless at least one handler
        ''' is attached to SaveOrderItemCompleted.
        ''' </summary>
        Private Sub OnSaveOrderItemOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveOrderItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The new args object carries the raw Results array, and the String reply is read
                ' from it by the event-args type rather than by this method.
                RaiseEvent SaveOrderItemCompleted(Me, New SaveOrderItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/SaveOrderRequest", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveOrderRequest(ByVal orderRequestXml As String) As String
            ' Request shape matches SaveOrderItem, but the SOAPAction header sent is the
            ' SaveOrderRequest URI given as the attribute's first argument, so the service routes
            ' the call by that URI as well as by the wrapper element name.
            Dim results() As Object = Me.Invoke("SaveOrderRequest", New Object() {orderRequestXml})
            ' The service replies with plain text; any structure inside that text is for the
            ' caller to parse.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveOrderRequest(ByVal orderRequestXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of SaveOrderRequest; the state object returned must later be
            ' passed to EndSaveOrderRequest.
            Return Me.BeginInvoke("SaveOrderRequest", New Object() {orderRequestXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveOrderRequest(ByVal asyncResult As System.IAsyncResult) As String
            ' Exceptions from the request surface here, and the result is read from index 0 just
            ' as in the blocking call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveOrderRequestAsync(ByVal orderRequestXml As String)
            ' Calls the two-argument overload with no user token.
            Me.SaveOrderRequestAsync(orderRequestXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveOrderRequestAsync(ByVal orderRequestXml As String, ByVal userState As Object)
            ' The cached delegate is specific to SaveOrderRequest; each operation keeps its own
            ' field, so handlers never cross between operations.
            If (Me.SaveOrderRequestOperationCompleted Is Nothing) Then
                Me.SaveOrderRequestOperationCompleted = AddressOf Me.OnSaveOrderRequestOperationCompleted
            End If
            ' Only orderRequestXml is sent; userState stays on the client and is never serialized.
            Me.InvokeAsync("SaveOrderRequest", New Object() {orderRequestXml}, Me.SaveOrderRequestOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveOrderRequestOperationCompleted(ByVal arg As Object)
            ' No subscriber means the reply is dropped. Attaching a handler after the call has
            ' started still works, because the check happens only when the call completes.
            If (Not (Me.SaveOrderRequestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the thread chosen by the captured AsyncOperation, not necessarily the
                ' thread that raised the request.
                RaiseEvent SaveOrderRequestCompleted(Me, New SaveOrderRequestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/DeleteOrderItem", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteOrderItem(ByVal orderItemXml As String) As String
            ' Unlike DeleteOrderRequest, which sends an integer id, this delete sends the whole
            ' item as XML text, so the service must find the item from that text.
            Dim results() As Object = Me.Invoke("DeleteOrderItem", New Object() {orderItemXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteOrderItem(ByVal orderItemXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the DeleteOrderItem request; pair it with EndDeleteOrderItem.
            Return Me.BeginInvoke("DeleteOrderItem", New Object() {orderItemXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteOrderItem(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks if the delete is still running, then returns its text reply or rethrows its
            ' error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteOrderItemAsync(ByVal orderItemXml As String)
            ' Delegates to the overload that takes userState, passing Nothing.
            Me.DeleteOrderItemAsync(orderItemXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteOrderItemAsync(ByVal orderItemXml As String, ByVal userState As Object)
            ' First call wires OnDeleteOrderItemOperationCompleted into the shared field; later
            ' calls skip this step.
            If (Me.DeleteOrderItemOperationCompleted Is Nothing) Then
                Me.DeleteOrderItemOperationCompleted = AddressOf Me.OnDeleteOrderItemOperationCompleted
            End If
            ' The one-element array must keep the same order as DeleteOrderItem's parameter list.
            Me.InvokeAsync("DeleteOrderItem", New Object() {orderItemXml}, Me.DeleteOrderItemOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteOrderItemOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when DeleteOrderItemCompleted has no handlers.
            If (Not (Me.DeleteOrderItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base class results in DeleteOrderItemCompletedEventArgs for
                ' subscribers.
                RaiseEvent DeleteOrderItemCompleted(Me, New DeleteOrderItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetPackagingConfigurations", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetPackagingConfigurations() As String
            ' New Object(-1) {} declares an array whose upper bound is -1, which means Length 0,
            ' so the GetPackagingConfigurations wrapper element goes out with no child elements.
            Dim results() As Object = Me.Invoke("GetPackagingConfigurations", New Object(-1) {})
            ' The whole configuration list comes back as one string in results(0).
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPackagingConfigurations(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form; it takes the same empty argument array as the blocking call.
            Return Me.BeginInvoke("GetPackagingConfigurations", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPackagingConfigurations(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure from the request; otherwise it returns the configuration text.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPackagingConfigurationsAsync()
            ' Calls the overload that takes userState, passing Nothing as the token.
            Me.GetPackagingConfigurationsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPackagingConfigurationsAsync(ByVal userState As Object)
            ' Creates the completion delegate once and stores it for reuse.
            If (Me.GetPackagingConfigurationsOperationCompleted Is Nothing) Then
                Me.GetPackagingConfigurationsOperationCompleted = AddressOf Me.OnGetPackagingConfigurationsOperationCompleted
            End If
            ' Sends an empty argument array because the web method takes no parameters.
            Me.InvokeAsync("GetPackagingConfigurations", New Object(-1) {}, Me.GetPackagingConfigurationsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPackagingConfigurationsOperationCompleted(ByVal arg As Object)
            ' Checks the backing field of GetPackagingConfigurationsCompleted so the event is
            ' raised only when someone listens.
            If (Not (Me.GetPackagingConfigurationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is non-null when the request failed, and in that case the Results array is
                ' not a usable reply.
                RaiseEvent GetPackagingConfigurationsCompleted(Me, New GetPackagingConfigurationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/DeleteOrderPackaging", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteOrderPackaging(ByVal OrderPackagingItemXml As String) As String
            ' With wrapped literal style the element name comes from the parameter name, so this
            ' value is sent as OrderPackagingItemXml, while SaveOrderPackaging sends
            ' orderPackagingItemXml. XML names are case-sensitive, so renaming either parameter
            ' changes what the service receives.
            Dim results() As Object = Me.Invoke("DeleteOrderPackaging", New Object() {OrderPackagingItemXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteOrderPackaging(ByVal OrderPackagingItemXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the DeleteOrderPackaging request; finish it with EndDeleteOrderPackaging.
            Return Me.BeginInvoke("DeleteOrderPackaging", New Object() {OrderPackagingItemXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteOrderPackaging(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion, then returns the reply text or rethrows the error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteOrderPackagingAsync(ByVal OrderPackagingItemXml As String)
            ' Calls the two-argument overload with Nothing as userState.
            Me.DeleteOrderPackagingAsync(OrderPackagingItemXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteOrderPackagingAsync(ByVal OrderPackagingItemXml As String, ByVal userState As Object)
            ' Creates the delegate once, the same way as the other Async overloads.
            If (Me.DeleteOrderPackagingOperationCompleted Is Nothing) Then
                Me.DeleteOrderPackagingOperationCompleted = AddressOf Me.OnDeleteOrderPackagingOperationCompleted
            End If
            ' The argument is sent under the parameter's exact name, as described for the blocking
            ' call.
            Me.InvokeAsync("DeleteOrderPackaging", New Object() {OrderPackagingItemXml}, Me.DeleteOrderPackagingOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteOrderPackagingOperationCompleted(ByVal arg As Object)
            ' Nothing is raised while no handler is attached to DeleteOrderPackagingCompleted.
            If (Not (Me.DeleteOrderPackagingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards results, error, cancellation flag and user token to subscribers.
                RaiseEvent DeleteOrderPackagingCompleted(Me, New DeleteOrderPackagingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/SaveOrderPackaging", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveOrderPackaging(ByVal orderPackagingItemXml As String) As String
            ' The lower-case parameter name becomes the element name orderPackagingItemXml in the
            ' request body.
            Dim results() As Object = Me.Invoke("SaveOrderPackaging", New Object() {orderPackagingItemXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveOrderPackaging(ByVal orderPackagingItemXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of SaveOrderPackaging.
            Return Me.BeginInvoke("SaveOrderPackaging", New Object() {orderPackagingItemXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveOrderPackaging(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the service's text reply once the call ends, or rethrows the failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveOrderPackagingAsync(ByVal orderPackagingItemXml As String)
            ' Calls the userState overload with no token.
            Me.SaveOrderPackagingAsync(orderPackagingItemXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveOrderPackagingAsync(ByVal orderPackagingItemXml As String, ByVal userState As Object)
            ' Creates SaveOrderPackagingOperationCompleted on first use only.
            If (Me.SaveOrderPackagingOperationCompleted Is Nothing) Then
                Me.SaveOrderPackagingOperationCompleted = AddressOf Me.OnSaveOrderPackagingOperationCompleted
            End If
            ' Returns at once; the reply arrives through SaveOrderPackagingCompleted.
            Me.InvokeAsync("SaveOrderPackaging", New Object() {orderPackagingItemXml}, Me.SaveOrderPackagingOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveOrderPackagingOperationCompleted(ByVal arg As Object)
            ' Drops the reply when SaveOrderPackagingCompleted has no subscribers.
            If (Not (Me.SaveOrderPackagingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Repackages the base class's InvokeCompletedEventArgs as
                ' SaveOrderPackagingCompletedEventArgs.
                RaiseEvent SaveOrderPackagingCompleted(Me, New SaveOrderPackagingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetSuppliers", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSuppliers() As String
            ' Takes no parameters, like GetPackagingConfigurations, and returns the whole supplier
            ' list as one string.
            Dim results() As Object = Me.Invoke("GetSuppliers", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSuppliers(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form with an empty argument array.
            Return Me.BeginInvoke("GetSuppliers", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSuppliers(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure from BeginGetSuppliers; otherwise it returns the supplier text.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSuppliersAsync()
            ' Calls the userState overload with Nothing.
            Me.GetSuppliersAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSuppliersAsync(ByVal userState As Object)
            ' The delegate is created once and shared by every GetSuppliersAsync call.
            If (Me.GetSuppliersOperationCompleted Is Nothing) Then
                Me.GetSuppliersOperationCompleted = AddressOf Me.OnGetSuppliersOperationCompleted
            End If
            ' The zero-length array matches the web method's empty parameter list.
            Me.InvokeAsync("GetSuppliers", New Object(-1) {}, Me.GetSuppliersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSuppliersOperationCompleted(ByVal arg As Object)
            ' No handler on GetSuppliersCompleted means the reply is discarded.
            If (Not (Me.GetSuppliersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the raw results wrapped in GetSuppliersCompletedEventArgs.
                RaiseEvent GetSuppliersCompleted(Me, New GetSuppliersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetBreastPumpPendingReceiptsListItems", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBreastPumpPendingReceiptsListItems(ByVal subClassUse As String) As String
            ' subClassUse is sent as a single string element, exactly as given, and this proxy
            ' does not check it. For example, the value "X" is sent as a subClassUse element with
            ' text X.
            Dim results() As Object = Me.Invoke("GetBreastPumpPendingReceiptsListItems", New Object() {subClassUse})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBreastPumpPendingReceiptsListItems(ByVal subClassUse As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form; it takes the same single filter argument.
            Return Me.BeginInvoke("GetBreastPumpPendingReceiptsListItems", New Object() {subClassUse}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBreastPumpPendingReceiptsListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the call to end, then returns the list text or rethrows the error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBreastPumpPendingReceiptsListItemsAsync(ByVal subClassUse As String)
            ' Calls the two-argument overload with no user token.
            Me.GetBreastPumpPendingReceiptsListItemsAsync(subClassUse, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBreastPumpPendingReceiptsListItemsAsync(ByVal subClassUse As String, ByVal userState As Object)
            ' First-use creation of this operation's completion delegate.
            If (Me.GetBreastPumpPendingReceiptsListItemsOperationCompleted Is Nothing) Then
                Me.GetBreastPumpPendingReceiptsListItemsOperationCompleted = AddressOf Me.OnGetBreastPumpPendingReceiptsListItemsOperationCompleted
            End If
            ' Only subClassUse is serialized; userState stays on the client.
            Me.InvokeAsync("GetBreastPumpPendingReceiptsListItems", New Object() {subClassUse}, Me.GetBreastPumpPendingReceiptsListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBreastPumpPendingReceiptsListItemsOperationCompleted(ByVal arg As Object)
            ' The check uses the event's backing field, so the event is raised only when handlers
            ' exist.
            If (Not (Me.GetBreastPumpPendingReceiptsListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the base class's completion data unchanged in the operation-specific
                ' args type.
                RaiseEvent GetBreastPumpPendingReceiptsListItemsCompleted(Me, New GetBreastPumpPendingReceiptsListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/DeleteProduct", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteProduct(ByVal productId As Integer) As String
            ' productId is boxed into the Object array and serialized as an XML integer; for
            ' example, 42 is sent as a productId element containing 42.
            Dim results() As Object = Me.Invoke("DeleteProduct", New Object() {productId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteProduct(ByVal productId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of DeleteProduct.
            Return Me.BeginInvoke("DeleteProduct", New Object() {productId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteProduct(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any error from the delete, or returns its text reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteProductAsync(ByVal productId As Integer)
            ' Calls the userState overload with Nothing.
            Me.DeleteProductAsync(productId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteProductAsync(ByVal productId As Integer, ByVal userState As Object)
            ' Creates the delegate once and reuses it for every later DeleteProductAsync call.
            If (Me.DeleteProductOperationCompleted Is Nothing) Then
                Me.DeleteProductOperationCompleted = AddressOf Me.OnDeleteProductOperationCompleted
            End If
            ' The same boxed integer argument as the blocking call, sent without waiting for the
            ' reply.
            Me.InvokeAsync("DeleteProduct", New Object() {productId}, Me.DeleteProductOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteProductOperationCompleted(ByVal arg As Object)
            ' Reply is dropped when DeleteProductCompleted has no handlers.
            If (Not (Me.DeleteProductCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Delivers results, error, cancellation and token to DeleteProductCompleted
                ' subscribers.
                RaiseEvent DeleteProductCompleted(Me, New DeleteProductCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/DeleteSupplier", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteSupplier(ByVal supplierId As Integer) As String
            ' The supplier is identified only by its integer id, which is sent as a single
            ' supplierId element.
            Dim results() As Object = Me.Invoke("DeleteSupplier", New Object() {supplierId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteSupplier(ByVal supplierId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form; finish it with EndDeleteSupplier.
            Return Me.BeginInvoke("DeleteSupplier", New Object() {supplierId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteSupplier(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until done, then returns the reply or rethrows the failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteSupplierAsync(ByVal supplierId As Integer)
            ' Calls the two-argument overload with no token.
            Me.DeleteSupplierAsync(supplierId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteSupplierAsync(ByVal supplierId As Integer, ByVal userState As Object)
            ' First-use creation of DeleteSupplierOperationCompleted.
            If (Me.DeleteSupplierOperationCompleted Is Nothing) Then
                Me.DeleteSupplierOperationCompleted = AddressOf Me.OnDeleteSupplierOperationCompleted
            End If
            ' Returns immediately; completion is reported through DeleteSupplierCompleted.
            Me.InvokeAsync("DeleteSupplier", New Object() {supplierId}, Me.DeleteSupplierOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteSupplierOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when DeleteSupplierCompleted has no subscribers.
            If (Not (Me.DeleteSupplierCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion data in DeleteSupplierCompletedEventArgs.
                RaiseEvent DeleteSupplierCompleted(Me, New DeleteSupplierCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/DeleteOrderRequest", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteOrderRequest(ByVal orderRequestId As Integer) As String
            ' Deletes by integer id, in contrast to SaveOrderRequest, which sends XML; for
            ' example, orderRequestId 7 is sent as an orderRequestId element containing 7.
            Dim results() As Object = Me.Invoke("DeleteOrderRequest", New Object() {orderRequestId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteOrderRequest(ByVal orderRequestId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of DeleteOrderRequest.
            Return Me.BeginInvoke("DeleteOrderRequest", New Object() {orderRequestId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteOrderRequest(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the reply text after the call ends, or rethrows its exception.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteOrderRequestAsync(ByVal orderRequestId As Integer)
            ' Calls the userState overload with Nothing.
            Me.DeleteOrderRequestAsync(orderRequestId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteOrderRequestAsync(ByVal orderRequestId As Integer, ByVal userState As Object)
            ' Creates this operation's completion delegate on the first call only.
            If (Me.DeleteOrderRequestOperationCompleted Is Nothing) Then
                Me.DeleteOrderRequestOperationCompleted = AddressOf Me.OnDeleteOrderRequestOperationCompleted
            End If
            ' Sends the id without blocking; the outcome arrives through
            ' DeleteOrderRequestCompleted.
            Me.InvokeAsync("DeleteOrderRequest", New Object() {orderRequestId}, Me.DeleteOrderRequestOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteOrderRequestOperationCompleted(ByVal arg As Object)
            ' Does nothing unless a handler is attached to DeleteOrderRequestCompleted.
            If (Not (Me.DeleteOrderRequestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the base class results, error, cancellation flag and user token to
                ' subscribers.
                RaiseEvent DeleteOrderRequestCompleted(Me, New DeleteOrderRequestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
