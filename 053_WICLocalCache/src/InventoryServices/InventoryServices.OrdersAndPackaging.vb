' Client-side calls to the inventory web service over SOAP for order requests, order items,
' packaging, suppliers, products, breast pump listings and inventory locations, with every reply
' handed back as one String. An operation comes in up to three forms that name the same server
' method: a blocking call through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and
' an event-based XxxAsync call through InvokeAsync. The event form creates a per-operation
' completion delegate on the instance the first time it runs. When the reply arrives, that
' delegate wraps the InvokeCompletedEventArgs in an operation-specific args object and raises the
' matching Completed event. The method-name string passed to the base class must equal the name of
' the attributed method, because the SOAP metadata for serialization is looked up by that name.
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols

Imports Wic.Utilities
Imports Wic.Common
Imports DRALENIA.BPDS.DataAccess
Imports MemoryMappedCache

Imports Wic.Security
Imports Wic.Security.Authorization

Namespace InventoryServices

Partial Public Class InventoryServices
    Inherits SoapHttpClientProtocol

    ''' <summary>
    ''' Starts SaveOrderRequest without blocking, sending orderRequestXml as the only parameter.
    ''' userState comes back unchanged in the completed event args, so a caller with several saves
    ''' in flight can match each reply to its request.
    ''' </summary>
    Public Overloads Sub SaveOrderRequestAsync(ByVal orderRequestXml As String, ByVal userState As Object)
        If (Me.SaveOrderRequestOperationCompleted Is Nothing) Then
            ' The delegate is built only on the first call and then reused by every later call on
            ' this instance, so there is one callback per proxy rather than one per request.
            Me.SaveOrderRequestOperationCompleted = AddressOf Me.OnSaveOrderRequestOperationCompleted
        End If
        ' InvokeAsync returns at once. When the reply or a failure arrives, the base class calls
        ' the stored delegate through the synchronization context captured here, so a call started
        ' on a UI thread completes on that thread.
        Me.InvokeAsync("SaveOrderRequest", New Object() {orderRequestXml}, Me.SaveOrderRequestOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Completion path for SaveOrderRequestAsync: arg is the InvokeCompletedEventArgs built by
    ''' InvokeAsync, and its Results, Error, Cancelled and UserState are passed on to the event args
    ''' that handlers receive.
    ''' </summary>
    Private Sub OnSaveOrderRequestOperationCompleted(ByVal arg As Object)
        ' SaveOrderRequestCompletedEvent is the backing field that Visual Basic creates for the
        ' SaveOrderRequestCompleted event. It is Nothing while no handler is attached, and in that
        ' case the reply and any error are dropped without notice.
        If (Not (Me.SaveOrderRequestCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SaveOrderRequestCompleted(Me, New SaveOrderRequestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Blocking DeleteOrderItem. The attribute fixes the SOAP action, the request and response
    ''' namespaces, and literal wrapped style, so orderItemXml travels as an element inside a
    ''' wrapper named after the method. Changing any of these values changes the XML that the server
    ''' must accept.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/DeleteOrderItem", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    <CompressionSoapExtensionAttribute()> _
    Public Function DeleteOrderItem(ByVal orderItemXml As String) As String
        ' Invoke serializes the one-element argument array, sends it and blocks until the reply is
        ' parsed. A SOAP fault or transport failure is thrown here as an exception instead of
        ' being returned.
        Dim results() As Object = Me.Invoke("DeleteOrderItem", New Object() {orderItemXml})
        ' Index 0 of results holds the method's return value; if the server sent no string, the
        ' cast yields Nothing.
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Begin half of the DeleteOrderItem pair. callback, if given, runs once the reply is ready,
    ''' and asyncState is exposed on the returned IAsyncResult for that callback to use.
    ''' </summary>
    Public Function BeginDeleteOrderItem(ByVal orderItemXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("DeleteOrderItem", New Object() {orderItemXml}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Must receive the IAsyncResult from BeginDeleteOrderItem. EndInvoke waits if the call is
    ''' still running and rethrows any failure from the request, then the reply is read from index 0
    ''' as in the blocking form.
    ''' </summary>
    Public Function EndDeleteOrderItem(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Passes Nothing as userState, so handlers of DeleteOrderItemCompleted cannot tell this call
    ''' apart from others started the same way.
    ''' </summary>
    Public Overloads Sub DeleteOrderItemAsync(ByVal orderItemXml As String)
        Me.DeleteOrderItemAsync(orderItemXml, Nothing)
    End Sub

    ''' <summary>
    ''' Event form of DeleteOrderItem, using the same lazy delegate setup as SaveOrderRequestAsync;
    ''' the reply is delivered through DeleteOrderItemCompleted instead of a return value.
    ''' </summary>
    Public Overloads Sub DeleteOrderItemAsync(ByVal orderItemXml As String, ByVal userState As Object)
        If (Me.DeleteOrderItemOperationCompleted Is Nothing) Then
            Me.DeleteOrderItemOperationCompleted = AddressOf Me.OnDeleteOrderItemOperationCompleted
        End If
        Me.InvokeAsync("DeleteOrderItem", New Object() {orderItemXml}, Me.DeleteOrderItemOperationCompleted, userState)
    End Sub

    Private Sub OnDeleteOrderItemOperationCompleted(ByVal arg As Object)
        ' With no subscriber attached, the completed call is ignored. Otherwise handlers get this
        ' call's reply, Error and Cancelled flag together, and must check Error before using the
        ' result.
        If (Not (Me.DeleteOrderItemCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DeleteOrderItemCompleted(Me, New DeleteOrderItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Operation with no parameters: the request body carries only the wrapper element, and the
    ''' server's reply string is returned to the caller.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetPackagingConfigurations", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    <CompressionSoapExtensionAttribute()> _
    Public Function GetPackagingConfigurations() As String
        ' New Object(-1) {} declares an array whose upper bound is -1, so its Length is 0. This is
        ' how an operation with no arguments is invoked.
        Dim results() As Object = Me.Invoke("GetPackagingConfigurations", New Object(-1) {})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Only callback and asyncState are supplied, because the server method takes no arguments.
    ''' </summary>
    Public Function BeginGetPackagingConfigurations(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetPackagingConfigurations", New Object(-1) {}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Pairs with BeginGetPackagingConfigurations; the String at index 0 is the whole reply.
    ''' </summary>
    Public Function EndGetPackagingConfigurations(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Shortcut that starts the call with a Nothing user state.
    ''' </summary>
    Public Overloads Sub GetPackagingConfigurationsAsync()
        Me.GetPackagingConfigurationsAsync(Nothing)
    End Sub

    ''' <summary>
    ''' GetPackagingConfigurationsOperationCompleted is assigned on first use only, so repeated
    ''' calls share one callback.
    ''' </summary>
    Public Overloads Sub GetPackagingConfigurationsAsync(ByVal userState As Object)
        If (Me.GetPackagingConfigurationsOperationCompleted Is Nothing) Then
            Me.GetPackagingConfigurationsOperationCompleted = AddressOf Me.OnGetPackagingConfigurationsOperationCompleted
        End If
        ' The same empty array as the blocking form is sent, so all three forms reach the same
        ' server method with identical requests.
        Me.InvokeAsync("GetPackagingConfigurations", New Object(-1) {}, Me.GetPackagingConfigurationsOperationCompleted, userState)
    End Sub

    Private Sub OnGetPackagingConfigurationsOperationCompleted(ByVal arg As Object)
        ' Checks for subscribers before casting arg, so nothing is built when no handler listens.
        If (Not (Me.GetPackagingConfigurationsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetPackagingConfigurationsCompleted(Me, New GetPackagingConfigurationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' The attributes appear in the reverse order here, which has no effect. With literal wrapped
    ''' style, the parameter name becomes the element name in the request, so OrderPackagingItemXml
    ''' is sent capitalised; renaming the parameter changes the XML the server receives.
    ''' </summary>
    <CompressionSoapExtensionAttribute()> _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/DeleteOrderPackaging", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function DeleteOrderPackaging(ByVal OrderPackagingItemXml As String) As String
        ' The argument array has one element, holding OrderPackagingItemXml; its position must
        ' match the order of the parameters in the method signature.
        Dim results() As Object = Me.Invoke("DeleteOrderPackaging", New Object() {OrderPackagingItemXml})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Begin half: sends the same single argument as the blocking form and returns at once.
    ''' </summary>
    Public Function BeginDeleteOrderPackaging(ByVal OrderPackagingItemXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("DeleteOrderPackaging", New Object() {OrderPackagingItemXml}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Rethrows any failure raised by the request once the matching Begin call has finished.
    ''' </summary>
    Public Function EndDeleteOrderPackaging(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Delegates to the two-argument overload with Nothing as userState.
    ''' </summary>
    Public Overloads Sub DeleteOrderPackagingAsync(ByVal OrderPackagingItemXml As String)
        Me.DeleteOrderPackagingAsync(OrderPackagingItemXml, Nothing)
    End Sub

    Public Overloads Sub DeleteOrderPackagingAsync(ByVal OrderPackagingItemXml As String, ByVal userState As Object)
        ' The completion delegate is created only when it is still Nothing, so it is set up once
        ' for the lifetime of this proxy instance.
        If (Me.DeleteOrderPackagingOperationCompleted Is Nothing) Then
            Me.DeleteOrderPackagingOperationCompleted = AddressOf Me.OnDeleteOrderPackagingOperationCompleted
        End If
        ' The reply surfaces later through OnDeleteOrderPackagingOperationCompleted and the
        ' DeleteOrderPackagingCompleted event.
        Me.InvokeAsync("DeleteOrderPackaging", New Object() {OrderPackagingItemXml}, Me.DeleteOrderPackagingOperationCompleted, userState)
    End Sub

    Private Sub OnDeleteOrderPackagingOperationCompleted(ByVal arg As Object)
        ' Passes the reply on only when a handler is attached.
        If (Not (Me.DeleteOrderPackagingCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DeleteOrderPackagingCompleted(Me, New DeleteOrderPackagingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Here the parameter is spelt orderPackagingItemXml, in lower camel case, so the wrapped
    ''' request element differs in case from DeleteOrderPackaging's. XML names are case-sensitive,
    ''' so each must match its own server method.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/SaveOrderPackaging", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    <CompressionSoapExtensionAttribute()> _
    Public Function SaveOrderPackaging(ByVal orderPackagingItemXml As String) As String
        ' Sends the packaging XML as the only argument and blocks for the reply string.
        Dim results() As Object = Me.Invoke("SaveOrderPackaging", New Object() {orderPackagingItemXml})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Non-blocking start that takes the same XML argument as SaveOrderPackaging.
    ''' </summary>
    Public Function BeginSaveOrderPackaging(ByVal orderPackagingItemXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SaveOrderPackaging", New Object() {orderPackagingItemXml}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Waits for and returns the reply of a call begun with BeginSaveOrderPackaging.
    ''' </summary>
    Public Function EndSaveOrderPackaging(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' No user state is given, so concurrent saves started this way cannot be told apart in the
    ''' event.
    ''' </summary>
    Public Overloads Sub SaveOrderPackagingAsync(ByVal orderPackagingItemXml As String)
        Me.SaveOrderPackagingAsync(orderPackagingItemXml, Nothing)
    End Sub

    Public Overloads Sub SaveOrderPackagingAsync(ByVal orderPackagingItemXml As String, ByVal userState As Object)
        ' Lazily creates the delegate that routes the finished call back into this class.
        If (Me.SaveOrderPackagingOperationCompleted Is Nothing) Then
            Me.SaveOrderPackagingOperationCompleted = AddressOf Me.OnSaveOrderPackagingOperationCompleted
        End If
        ' Starts the save; the outcome, including any failure, arrives only through
        ' SaveOrderPackagingCompleted.
        Me.InvokeAsync("SaveOrderPackaging", New Object() {orderPackagingItemXml}, Me.SaveOrderPackagingOperationCompleted, userState)
    End Sub

    Private Sub OnSaveOrderPackagingOperationCompleted(ByVal arg As Object)
        ' The reply is discarded if no handler is subscribed.
        If (Not (Me.SaveOrderPackagingCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SaveOrderPackagingCompleted(Me, New SaveOrderPackagingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Parameterless read: the server's list of suppliers comes back as a single string.
    ''' </summary>
    <CompressionSoapExtensionAttribute()> _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetSuppliers", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetSuppliers() As String
        ' Sends an empty argument array, since GetSuppliers takes no parameters.
        Dim results() As Object = Me.Invoke("GetSuppliers", New Object(-1) {})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Begin half for GetSuppliers; no operation arguments are needed.
    ''' </summary>
    Public Function BeginGetSuppliers(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetSuppliers", New Object(-1) {}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Returns the reply string from index 0 once the call has finished.
    ''' </summary>
    Public Function EndGetSuppliers(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Starts GetSuppliers with a Nothing user state.
    ''' </summary>
    Public Overloads Sub GetSuppliersAsync()
        Me.GetSuppliersAsync(Nothing)
    End Sub

    Public Overloads Sub GetSuppliersAsync(ByVal userState As Object)
        ' The delegate is created on first use and then reused by later calls.
        If (Me.GetSuppliersOperationCompleted Is Nothing) Then
            Me.GetSuppliersOperationCompleted = AddressOf Me.OnGetSuppliersOperationCompleted
        End If
        ' The result is delivered later through GetSuppliersCompleted.
        Me.InvokeAsync("GetSuppliers", New Object(-1) {}, Me.GetSuppliersOperationCompleted, userState)
    End Sub

    Private Sub OnGetSuppliersOperationCompleted(ByVal arg As Object)
        ' Raises GetSuppliersCompleted only if something is subscribed.
        If (Not (Me.GetSuppliersCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetSuppliersCompleted(Me, New GetSuppliersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' subClassUse is sent unchanged as the single string argument; no check is made here on its
    ''' value, so Nothing or an empty string reaches serialization as given.
    ''' </summary>
    <CompressionSoapExtensionAttribute()> _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetBreastPumpPendingReceiptsListItems", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetBreastPumpPendingReceiptsListItems(ByVal subClassUse As String) As String
        ' Blocks until the list for the given subClassUse is returned.
        Dim results() As Object = Me.Invoke("GetBreastPumpPendingReceiptsListItems", New Object() {subClassUse})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Non-blocking start that carries the same subClassUse argument.
    ''' </summary>
    Public Function BeginGetBreastPumpPendingReceiptsListItems(ByVal subClassUse As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetBreastPumpPendingReceiptsListItems", New Object() {subClassUse}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Completes the matching Begin call and returns the list string.
    ''' </summary>
    Public Function EndGetBreastPumpPendingReceiptsListItems(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Passes Nothing as userState.
    ''' </summary>
    Public Overloads Sub GetBreastPumpPendingReceiptsListItemsAsync(ByVal subClassUse As String)
        Me.GetBreastPumpPendingReceiptsListItemsAsync(subClassUse, Nothing)
    End Sub

    Public Overloads Sub GetBreastPumpPendingReceiptsListItemsAsync(ByVal subClassUse As String, ByVal userState As Object)
        ' Delegate set up once per instance, as in the other Async methods.
        If (Me.GetBreastPumpPendingReceiptsListItemsOperationCompleted Is Nothing) Then
            Me.GetBreastPumpPendingReceiptsListItemsOperationCompleted = AddressOf Me.OnGetBreastPumpPendingReceiptsListItemsOperationCompleted
        End If
        ' subClassUse is captured in the argument array now, so changing the caller's variable
        ' afterwards does not affect this request.
        Me.InvokeAsync("GetBreastPumpPendingReceiptsListItems", New Object() {subClassUse}, Me.GetBreastPumpPendingReceiptsListItemsOperationCompleted, userState)
    End Sub

    Private Sub OnGetBreastPumpPendingReceiptsListItemsOperationCompleted(ByVal arg As Object)
        ' Wraps the result for GetBreastPumpPendingReceiptsListItemsCompleted handlers when any
        ' are attached.
        If (Not (Me.GetBreastPumpPendingReceiptsListItemsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetBreastPumpPendingReceiptsListItemsCompleted(Me, New GetBreastPumpPendingReceiptsListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' First operation here that takes an Integer. For productId 42, the argument array is {42},
    ''' with the value boxed as an Object, and it is serialized as an int element in the wrapped
    ''' request.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/DeleteProduct", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    <CompressionSoapExtensionAttribute()> _
    Public Function DeleteProduct(ByVal productId As Integer) As String
        ' Blocks until the server's reply string for the delete is returned.
        Dim results() As Object = Me.Invoke("DeleteProduct", New Object() {productId})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' The Integer id is boxed into the array at call time.
    ''' </summary>
    Public Function BeginDeleteProduct(ByVal productId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("DeleteProduct", New Object() {productId}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Returns the delete reply once the Begin call has completed.
    ''' </summary>
    Public Function EndDeleteProduct(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Uses a Nothing user state.
    ''' </summary>
    Public Overloads Sub DeleteProductAsync(ByVal productId As Integer)
        Me.DeleteProductAsync(productId, Nothing)
    End Sub

    Public Overloads Sub DeleteProductAsync(ByVal productId As Integer, ByVal userState As Object)
        ' First call on the instance creates the callback, and later calls reuse it.
        If (Me.DeleteProductOperationCompleted Is Nothing) Then
            Me.DeleteProductOperationCompleted = AddressOf Me.OnDeleteProductOperationCompleted
        End If
        ' The reply comes back through DeleteProductCompleted.
        Me.InvokeAsync("DeleteProduct", New Object() {productId}, Me.DeleteProductOperationCompleted, userState)
    End Sub

    Private Sub OnDeleteProductOperationCompleted(ByVal arg As Object)
        ' Skips the event when no handler is attached.
        If (Not (Me.DeleteProductCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DeleteProductCompleted(Me, New DeleteProductCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Takes an Integer id in the same way as DeleteProduct; for supplierId 7 the argument array is
    ''' {7}.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/DeleteSupplier", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    <CompressionSoapExtensionAttribute()> _
    Public Function DeleteSupplier(ByVal supplierId As Integer) As String
        ' Blocks for the server's reply to the supplier delete.
        Dim results() As Object = Me.Invoke("DeleteSupplier", New Object() {supplierId})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Begin half; the supplier id is boxed into the single-element array.
    ''' </summary>
    Public Function BeginDeleteSupplier(ByVal supplierId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("DeleteSupplier", New Object() {supplierId}, callback, asyncState)
    End Function

    ''' <summary>
    ''' EndInvoke rethrows any failure from the request.
    ''' </summary>
    Public Function EndDeleteSupplier(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Passes Nothing as userState.
    ''' </summary>
    Public Overloads Sub DeleteSupplierAsync(ByVal supplierId As Integer)
        Me.DeleteSupplierAsync(supplierId, Nothing)
    End Sub

    Public Overloads Sub DeleteSupplierAsync(ByVal supplierId As Integer, ByVal userState As Object)
        ' Lazily creates the completion delegate.
        If (Me.DeleteSupplierOperationCompleted Is Nothing) Then
            Me.DeleteSupplierOperationCompleted = AddressOf Me.OnDeleteSupplierOperationCompleted
        End If
        ' The result arrives via DeleteSupplierCompleted.
        Me.InvokeAsync("DeleteSupplier", New Object() {supplierId}, Me.DeleteSupplierOperationCompleted, userState)
    End Sub

    Private Sub OnDeleteSupplierOperationCompleted(ByVal arg As Object)
        ' Raises the event only when it has subscribers.
        If (Not (Me.DeleteSupplierCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DeleteSupplierCompleted(Me, New DeleteSupplierCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Deletes by an Integer id, unlike the XML-based SaveOrderRequest; the reply string is
    ''' returned unchanged.
    ''' </summary>
    <CompressionSoapExtensionAttribute()> _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/DeleteOrderRequest", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function DeleteOrderRequest(ByVal orderRequestId As Integer) As String
        ' Boxes orderRequestId into a one-element array and blocks for the reply.
        Dim results() As Object = Me.Invoke("DeleteOrderRequest", New Object() {orderRequestId})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Begin half carrying the request id.
    ''' </summary>
    Public Function BeginDeleteOrderRequest(ByVal orderRequestId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("DeleteOrderRequest", New Object() {orderRequestId}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Reads the reply from index 0 after the call has completed.
    ''' </summary>
    Public Function EndDeleteOrderRequest(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Starts the delete with no user state.
    ''' </summary>
    Public Overloads Sub DeleteOrderRequestAsync(ByVal orderRequestId As Integer)
        Me.DeleteOrderRequestAsync(orderRequestId, Nothing)
    End Sub

    Public Overloads Sub DeleteOrderRequestAsync(ByVal orderRequestId As Integer, ByVal userState As Object)
        ' Creates the completion delegate once per instance.
        If (Me.DeleteOrderRequestOperationCompleted Is Nothing) Then
            Me.DeleteOrderRequestOperationCompleted = AddressOf Me.OnDeleteOrderRequestOperationCompleted
        End If
        ' Completion goes through OnDeleteOrderRequestOperationCompleted.
        Me.InvokeAsync("DeleteOrderRequest", New Object() {orderRequestId}, Me.DeleteOrderRequestOperationCompleted, userState)
    End Sub

    Private Sub OnDeleteOrderRequestOperationCompleted(ByVal arg As Object)
        ' No subscribers means the reply is dropped.
        If (Not (Me.DeleteOrderRequestCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DeleteOrderRequestCompleted(Me, New DeleteOrderRequestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Parameterless read that returns the detail list as one string.
    ''' </summary>
    <CompressionSoapExtensionAttribute()> _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetMultipleUseBreastpumpDetailListItems", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetMultipleUseBreastpumpDetailListItems() As String
        ' The empty array means the request carries no argument elements.
        Dim results() As Object = Me.Invoke("GetMultipleUseBreastpumpDetailListItems", New Object(-1) {})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Begin half with no operation arguments.
    ''' </summary>
    Public Function BeginGetMultipleUseBreastpumpDetailListItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetMultipleUseBreastpumpDetailListItems", New Object(-1) {}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Returns the reply string once the call has finished.
    ''' </summary>
    Public Function EndGetMultipleUseBreastpumpDetailListItems(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Uses a Nothing user state.
    ''' </summary>
    Public Overloads Sub GetMultipleUseBreastpumpDetailListItemsAsync()
        Me.GetMultipleUseBreastpumpDetailListItemsAsync(Nothing)
    End Sub

    Public Overloads Sub GetMultipleUseBreastpumpDetailListItemsAsync(ByVal userState As Object)
        ' Delegate set up on first use.
        If (Me.GetMultipleUseBreastpumpDetailListItemsOperationCompleted Is Nothing) Then
            Me.GetMultipleUseBreastpumpDetailListItemsOperationCompleted = AddressOf Me.OnGetMultipleUseBreastpumpDetailListItemsOperationCompleted
        End If
        ' The reply is delivered later through GetMultipleUseBreastpumpDetailListItemsCompleted.
        Me.InvokeAsync("GetMultipleUseBreastpumpDetailListItems", New Object(-1) {}, Me.GetMultipleUseBreastpumpDetailListItemsOperationCompleted, userState)
    End Sub

    Private Sub OnGetMultipleUseBreastpumpDetailListItemsOperationCompleted(ByVal arg As Object)
        ' Raises the event only for attached handlers.
        If (Not (Me.GetMultipleUseBreastpumpDetailListItemsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetMultipleUseBreastpumpDetailListItemsCompleted(Me, New GetMultipleUseBreastpumpDetailListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Parameterless read of inventory locations, returned as a single string.
    ''' </summary>
    <CompressionSoapExtensionAttribute()> _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetInventoryLocations", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetInventoryLocations() As String
        ' Sends an empty argument array and blocks for the reply.
        Dim results() As Object = Me.Invoke("GetInventoryLocations", New Object(-1) {})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Begin half; only callback and asyncState are supplied.
    ''' </summary>
    Public Function BeginGetInventoryLocations(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetInventoryLocations", New Object(-1) {}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Completes the matching Begin call.
    ''' </summary>
    Public Function EndGetInventoryLocations(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Starts the call with a Nothing user state.
    ''' </summary>
    Public Overloads Sub GetInventoryLocationsAsync()
        Me.GetInventoryLocationsAsync(Nothing)
    End Sub

    Public Overloads Sub GetInventoryLocationsAsync(ByVal userState As Object)
        ' Creates the completion delegate once.
        If (Me.GetInventoryLocationsOperationCompleted Is Nothing) Then
            Me.GetInventoryLocationsOperationCompleted = AddressOf Me.OnGetInventoryLocationsOperationCompleted
        End If
        ' The result arrives through GetInventoryLocationsCompleted.
        Me.InvokeAsync("GetInventoryLocations", New Object(-1) {}, Me.GetInventoryLocationsOperationCompleted, userState)
    End Sub

    Private Sub OnGetInventoryLocationsOperationCompleted(ByVal arg As Object)
        ' Skips raising the event when no handler listens.
        If (Not (Me.GetInventoryLocationsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetInventoryLocationsCompleted(Me, New GetInventoryLocationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

End Class

End Namespace
