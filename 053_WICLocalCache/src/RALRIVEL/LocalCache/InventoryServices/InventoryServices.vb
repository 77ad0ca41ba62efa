' Acts as a SOAP client for a remote inventory web service with twelve document/literal wrapped
' operations, each taking simple values or XML text and returning one string. Operations are built
' on SoapHttpClientProtocol and offer three calling styles: a blocking call through Invoke, a
' Begin/End pair through BeginInvoke and EndInvoke, and an event-based Async overload through
' InvokeAsync. In the event-based style, a SendOrPostCallback field is cached per operation and
' routes completion into a private handler. That handler wraps the InvokeCompletedEventArgs in an
' operation-specific args object and raises the matching Completed event only when a handler is
' attached. The operation name passed as a string to each Invoke variant must match the method
' carrying the SoapDocumentMethodAttribute, because the base class looks up the message
' description by that name.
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
        
        ''' <summary>
        ''' Sends manufacturerBrandTypeId as the only child of the wrapped request and returns the
        ''' string reply. The SOAP action and namespaces here must match the service contract. With
        ''' the wrapped literal style, the parameter name itself becomes the XML element name on the
        ''' wire, so renaming the parameter changes the message the service receives. Every
        ''' operation in the class carries CompressionSoapExtension, so a new operation should carry
        ''' it too.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/InventoryServices/DeleteBrandType", RequestNamespace:="http://localhost/Ralrivel.Services/InventoryServices", ResponseNamespace:="http://localhost/Ralrivel.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function DeleteBrandType(ByVal manufacturerBrandTypeId As String) As String
            ' Invoke blocks until the response arrives and serializes the argument array in
            ' declared parameter order. A SOAP fault from the service surfaces as a SoapException
            ' thrown from this line, not as a returned string.
            Dim results() As Object = Me.Invoke("DeleteBrandType", New Object() {manufacturerBrandTypeId})
            ' Slot 0 of the results array holds the return value; this operation has no out
            ' parameters to fill later slots. A nil response element comes back as Nothing, and
            ' CType passes it through unchanged.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The callback runs once the response is in, and
        ''' asyncState travels on the returned IAsyncResult, which must later be passed to
        ''' EndDeleteBrandType to collect the reply.
        ''' </summary>
        Public Function BeginDeleteBrandType(ByVal manufacturerBrandTypeId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteBrandType", New Object() {manufacturerBrandTypeId}, callback, asyncState)
        End Function
        
        Public Function EndDeleteBrandType(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any failure of the
            ' request. Errors from the Begin/End path therefore appear here, never in
            ' BeginDeleteBrandType.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as user state. InvokeAsync tells pending calls apart by user state, so a
        ''' second call through this overload while the first is still pending is not sent. The
        ''' duplicate-state ArgumentException is reported as the Error of the Completed event
        ''' instead of being thrown.
        ''' </summary>
        Public Overloads Sub DeleteBrandTypeAsync(ByVal manufacturerBrandTypeId As String)
            Me.DeleteBrandTypeAsync(manufacturerBrandTypeId, Nothing)
        End Sub
        
        Public Overloads Sub DeleteBrandTypeAsync(ByVal manufacturerBrandTypeId As String, ByVal userState As Object)
            ' The completion delegate is created on first use and reused by every later call, so
            ' all pending DeleteBrandType operations complete through one handler instance.
            If (Me.DeleteBrandTypeOperationCompleted Is Nothing) Then
                Me.DeleteBrandTypeOperationCompleted = AddressOf Me.OnDeleteBrandTypeOperationCompleted
            End If
            ' Returns at once. Completion is posted through the synchronization context current at
            ' this call, so when called from a UI thread the DeleteBrandTypeCompleted event fires
            ' back on that thread.
            Me.InvokeAsync("DeleteBrandType", New Object() {manufacturerBrandTypeId}, Me.DeleteBrandTypeOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteBrandTypeOperationCompleted(ByVal arg As Object)
            ' Runs after the request finishes, fails or is cancelled. When no handler is
            ' subscribed, the event's backing field is Nothing and the outcome, including any
            ' error, is silently dropped.
            If (Not (Me.DeleteBrandTypeCompletedEvent) Is Nothing) Then
                ' The base class hands in InvokeCompletedEventArgs. Its Results, Error, Cancelled
                ' and UserState are copied unchanged into the operation-specific event args on the
                ' next line.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteBrandTypeCompleted(Me, New DeleteBrandTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends productXml as a single string element. Any markup in it is escaped as text inside
        ''' that element rather than nested as XML, and the reply string comes back exactly as the
        ''' service sent it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/InventoryServices/SaveProduct", RequestNamespace:="http://localhost/Ralrivel.Services/InventoryServices", ResponseNamespace:="http://localhost/Ralrivel.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function SaveProduct(ByVal productXml As String) As String
            ' The one-element array must stay in step with the parameter list, because Invoke
            ' pairs array slots with parameters by position, not by name.
            Dim results() As Object = Me.Invoke("SaveProduct", New Object() {productXml})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking counterpart of SaveProduct. The save is only confirmed, or its fault
        ''' raised, when EndSaveProduct is called with this IAsyncResult.
        ''' </summary>
        Public Function BeginSaveProduct(ByVal productXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveProduct", New Object() {productXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveProduct(ByVal asyncResult As System.IAsyncResult) As String
            ' A SOAP fault on the save is rethrown here as a SoapException when the asynchronous
            ' call is collected.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveProductAsync(ByVal productXml As String)
            Me.SaveProductAsync(productXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveProductAsync(ByVal productXml As String, ByVal userState As Object)
            ' The SaveProduct completion delegate is cached the first time an event-based save is
            ' made.
            If (Me.SaveProductOperationCompleted Is Nothing) Then
                Me.SaveProductOperationCompleted = AddressOf Me.OnSaveProductOperationCompleted
            End If
            ' userState keys each pending save and is returned unchanged in the
            ' SaveProductCompleted args. Callers running several saves at once should pass a
            ' distinct object for each, or the later ones fail through the event's Error.
            Me.InvokeAsync("SaveProduct", New Object() {productXml}, Me.SaveProductOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveProductOperationCompleted(ByVal arg As Object)
            ' Without a SaveProductCompleted subscriber, the service reply and any failure of the
            ' save are discarded.
            If (Not (Me.SaveProductCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveProductCompleted(Me, New SaveProductCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an Integer productID and a String ID, written as two child elements in that order.
        ''' The extension attribute is listed first here, but attribute order on a method has no
        ''' effect at run time.
        ''' </summary>
        <CompressionSoapExtension(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/InventoryServices/GetBFInventoryList", RequestNamespace:="http://localhost/Ralrivel.Services/InventoryServices", ResponseNamespace:="http://localhost/Ralrivel.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetBFInventoryList(ByVal productID As Integer, ByVal ID As String) As String
            ' productID is boxed into slot 0 and ID into slot 1. Reordering the array would pair
            ' each value with the other parameter's element and type.
            Dim results() As Object = Me.Invoke("GetBFInventoryList", New Object() {productID, ID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetBFInventoryList(ByVal productID As Integer, ByVal ID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the same two-argument request. The argument array is built exactly as
            ' in the blocking call, and callback and asyncState are passed straight through to
            ' BeginInvoke.
            Return Me.BeginInvoke("GetBFInventoryList", New Object() {productID, ID}, callback, asyncState)
        End Function
        
        Public Function EndGetBFInventoryList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetBFInventoryListAsync(ByVal productID As Integer, ByVal ID As String)
            ' Forwards with Nothing as user state, so only one inventory-list request through this
            ' overload can be pending at a time.
            Me.GetBFInventoryListAsync(productID, ID, Nothing)
        End Sub
        
        Public Overloads Sub GetBFInventoryListAsync(ByVal productID As Integer, ByVal ID As String, ByVal userState As Object)
            If (Me.GetBFInventoryListOperationCompleted Is Nothing) Then
                ' The GetBFInventoryList completion delegate is created once and shared by all
                ' later event-based calls.
                Me.GetBFInventoryListOperationCompleted = AddressOf Me.OnGetBFInventoryListOperationCompleted
            End If
            Me.InvokeAsync("GetBFInventoryList", New Object() {productID, ID}, Me.GetBFInventoryListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBFInventoryListOperationCompleted(ByVal arg As Object)
            ' Raises GetBFInventoryListCompleted only when a subscriber exists. The returned
            ' string is then available from the event args built from Results.
            If (Not (Me.GetBFInventoryListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBFInventoryListCompleted(Me, New GetBFInventoryListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the inventory string as one wrapped element, following the same single-argument
        ''' pattern as SaveProduct, and returns the service's string reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/InventoryServices/SaveInventory", RequestNamespace:="http://localhost/Ralrivel.Services/InventoryServices", ResponseNamespace:="http://localhost/Ralrivel.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function SaveInventory(ByVal inventory As String) As String
            ' Blocks until the service answers. A fault is thrown here rather than encoded in the
            ' returned string.
            Dim results() As Object = Me.Invoke("SaveInventory", New Object() {inventory})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveInventory(ByVal inventory As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts SaveInventory asynchronously. Pair it with EndSaveInventory on the same
            ' IAsyncResult to get the reply or the fault.
            Return Me.BeginInvoke("SaveInventory", New Object() {inventory}, callback, asyncState)
        End Function
        
        Public Function EndSaveInventory(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveInventoryAsync(ByVal inventory As String)
            Me.SaveInventoryAsync(inventory, Nothing)
        End Sub
        
        Public Overloads Sub SaveInventoryAsync(ByVal inventory As String, ByVal userState As Object)
            ' Lazily binds OnSaveInventoryOperationCompleted so that repeated calls do not
            ' allocate a new delegate each time.
            If (Me.SaveInventoryOperationCompleted Is Nothing) Then
                Me.SaveInventoryOperationCompleted = AddressOf Me.OnSaveInventoryOperationCompleted
            End If
            ' The userState given here comes back in SaveInventoryCompletedEventArgs. It is the
            ' only way for a handler to tell which of several concurrent saves has finished.
            Me.InvokeAsync("SaveInventory", New Object() {inventory}, Me.SaveInventoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveInventoryOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event; the completed save result is not kept anywhere.
            If (Not (Me.SaveInventoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveInventoryCompleted(Me, New SaveInventoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up a supplier by externalVendorId, an Integer written as one xs:int element. The
        ''' reply is returned as a single string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/InventoryServices/GetSupplier", RequestNamespace:="http://localhost/Ralrivel.Services/InventoryServices", ResponseNamespace:="http://localhost/Ralrivel.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function GetSupplier(ByVal externalVendorId As Integer) As String
            ' The Integer is boxed into the argument array. Passing 0 or a negative value is not
            ' checked here; it is sent as is and the service decides the result.
            Dim results() As Object = Me.Invoke("GetSupplier", New Object() {externalVendorId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetSupplier(ByVal externalVendorId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of GetSupplier, with externalVendorId as the only payload value.
            Return Me.BeginInvoke("GetSupplier", New Object() {externalVendorId}, callback, asyncState)
        End Function
        
        Public Function EndGetSupplier(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetSupplierAsync(ByVal externalVendorId As Integer)
            Me.GetSupplierAsync(externalVendorId, Nothing)
        End Sub
        
        Public Overloads Sub GetSupplierAsync(ByVal externalVendorId As Integer, ByVal userState As Object)
            ' The supplier-lookup completion delegate is created on first use and reused
            ' afterwards.
            If (Me.GetSupplierOperationCompleted Is Nothing) Then
                Me.GetSupplierOperationCompleted = AddressOf Me.OnGetSupplierOperationCompleted
            End If
            ' Posts the GetSupplierCompleted event back on the synchronization context active at
            ' this call.
            Me.InvokeAsync("GetSupplier", New Object() {externalVendorId}, Me.GetSupplierOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSupplierOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSupplierCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base-class results and state into GetSupplierCompletedEventArgs before
                ' raising the event.
                RaiseEvent GetSupplierCompleted(Me, New GetSupplierCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends externalVendorXml as escaped text in one element and returns the service reply. As
        ''' with GetBFInventoryList, the extension attribute appears before the SOAP attribute.
        ''' </summary>
        <CompressionSoapExtension(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/InventoryServices/SaveSupplier", RequestNamespace:="http://localhost/Ralrivel.Services/InventoryServices", ResponseNamespace:="http://localhost/Ralrivel.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SaveSupplier(ByVal externalVendorXml As String) As String
            ' The XML text is not parsed or validated on this side; whatever string the caller
            ' gives is what the service receives.
            Dim results() As Object = Me.Invoke("SaveSupplier", New Object() {externalVendorXml})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveSupplier(ByVal externalVendorXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveSupplier", New Object() {externalVendorXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the SaveSupplier reply and rethrows any fault from the asynchronous request.
        ''' </summary>
        Public Function EndSaveSupplier(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveSupplierAsync(ByVal externalVendorXml As String)
            Me.SaveSupplierAsync(externalVendorXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveSupplierAsync(ByVal externalVendorXml As String, ByVal userState As Object)
            ' Caches the SaveSupplier completion delegate on first use.
            If (Me.SaveSupplierOperationCompleted Is Nothing) Then
                Me.SaveSupplierOperationCompleted = AddressOf Me.OnSaveSupplierOperationCompleted
            End If
            ' A pending call with the same userState causes this one to be refused through the
            ' event's Error rather than sent.
            Me.InvokeAsync("SaveSupplier", New Object() {externalVendorXml}, Me.SaveSupplierOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveSupplierOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveSupplierCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveSupplierCompleted(Me, New SaveSupplierCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments, yet the request still carries an empty wrapper element named after
        ''' the operation, as the wrapped style requires.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/InventoryServices/GetProductItems", RequestNamespace:="http://localhost/Ralrivel.Services/InventoryServices", ResponseNamespace:="http://localhost/Ralrivel.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function GetProductItems() As String
            ' New Object(-1) {} is a zero-length array, since -1 is its upper bound. It matches
            ' the empty parameter list, and passing Nothing in its place would not.
            Dim results() As Object = Me.Invoke("GetProductItems", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetProductItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same zero-length argument array for the Begin form. Only callback and asyncState
            ' differ from the blocking call.
            Return Me.BeginInvoke("GetProductItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetProductItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetProductItemsAsync()
            ' Parameterless convenience overload with Nothing as state, so overlapping calls
            ' through it collide on that shared state.
            Me.GetProductItemsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetProductItemsAsync(ByVal userState As Object)
            If (Me.GetProductItemsOperationCompleted Is Nothing) Then
                Me.GetProductItemsOperationCompleted = AddressOf Me.OnGetProductItemsOperationCompleted
            End If
            ' The empty argument array is rebuilt on each call, and the cached completion delegate
            ' routes the reply to OnGetProductItemsOperationCompleted.
            Me.InvokeAsync("GetProductItems", New Object(-1) {}, Me.GetProductItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProductItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProductItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProductItemsCompleted(Me, New GetProductItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends startDate, endDate and externalVendorId as three elements, in that order, to fetch
        ''' order requests.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/InventoryServices/GetOrderRequests", RequestNamespace:="http://localhost/Ralrivel.Services/InventoryServices", ResponseNamespace:="http://localhost/Ralrivel.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function GetOrderRequests(ByVal startDate As Date, ByVal endDate As Date, ByVal externalVendorId As Integer) As String
            ' XmlSerializer writes both Date values as xs:dateTime, including their time of day
            ' and local or UTC kind. The range the service sees therefore depends on how callers
            ' build these dates, not only on their calendar day.
            Dim results() As Object = Me.Invoke("GetOrderRequests", New Object() {startDate, endDate, externalVendorId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetOrderRequests(ByVal startDate As Date, ByVal endDate As Date, ByVal externalVendorId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form builds the same three-element array, so any change to the parameter
            ' order must be made in all four methods that build it.
            Return Me.BeginInvoke("GetOrderRequests", New Object() {startDate, endDate, externalVendorId}, callback, asyncState)
        End Function
        
        Public Function EndGetOrderRequests(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetOrderRequestsAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal externalVendorId As Integer)
            Me.GetOrderRequestsAsync(startDate, endDate, externalVendorId, Nothing)
        End Sub
        
        Public Overloads Sub GetOrderRequestsAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal externalVendorId As Integer, ByVal userState As Object)
            ' The order-requests completion delegate is created once and reused.
            If (Me.GetOrderRequestsOperationCompleted Is Nothing) Then
                Me.GetOrderRequestsOperationCompleted = AddressOf Me.OnGetOrderRequestsOperationCompleted
            End If
            ' The three values are boxed in declared order. The Date values keep their kind until
            ' serialization when the request is sent.
            Me.InvokeAsync("GetOrderRequests", New Object() {startDate, endDate, externalVendorId}, Me.GetOrderRequestsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOrderRequestsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOrderRequestsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOrderRequestsCompleted(Me, New GetOrderRequestsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fetches one order by its Integer orderRequestId and returns the reply as a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/InventoryServices/GetOrder", RequestNamespace:="http://localhost/Ralrivel.Services/InventoryServices", ResponseNamespace:="http://localhost/Ralrivel.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function GetOrder(ByVal orderRequestId As Integer) As String
            ' The single boxed Integer is written as the orderRequestId element of the wrapped
            ' request.
            Dim results() As Object = Me.Invoke("GetOrder", New Object() {orderRequestId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetOrder(ByVal orderRequestId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOrder", New Object() {orderRequestId}, callback, asyncState)
        End Function
        
        Public Function EndGetOrder(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetOrderAsync(ByVal orderRequestId As Integer)
            ' Forwards with Nothing as state, so only one GetOrder request through this overload
            ' may be outstanding.
            Me.GetOrderAsync(orderRequestId, Nothing)
        End Sub
        
        Public Overloads Sub GetOrderAsync(ByVal orderRequestId As Integer, ByVal userState As Object)
            If (Me.GetOrderOperationCompleted Is Nothing) Then
                Me.GetOrderOperationCompleted = AddressOf Me.OnGetOrderOperationCompleted
            End If
            ' The completion delegate posts GetOrderCompleted on the caller's captured context.
            Me.InvokeAsync("GetOrder", New Object() {orderRequestId}, Me.GetOrderOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOrderOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOrderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOrderCompleted(Me, New GetOrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an Integer productId and a packaging string, written in that order. The parameter
        ''' is spelled productId here, unlike productID in GetBFInventoryList, and each spelling
        ''' becomes its own element name on the wire.
        ''' </summary>
        <CompressionSoapExtension(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/InventoryServices/GetOrderPackaging", RequestNamespace:="http://localhost/Ralrivel.Services/InventoryServices", ResponseNamespace:="http://localhost/Ralrivel.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetOrderPackaging(ByVal productId As Integer, ByVal packaging As String) As String
            ' Slot 0 holds productId and slot 1 holds packaging. A Nothing packaging value is sent
            ' as whatever the serializer emits for a null string, without any check here.
            Dim results() As Object = Me.Invoke("GetOrderPackaging", New Object() {productId, packaging})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetOrderPackaging(ByVal productId As Integer, ByVal packaging As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOrderPackaging", New Object() {productId, packaging}, callback, asyncState)
        End Function
        
        Public Function EndGetOrderPackaging(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetOrderPackagingAsync(ByVal productId As Integer, ByVal packaging As String)
            Me.GetOrderPackagingAsync(productId, packaging, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate binding as the other operations, here for GetOrderPackaging.
        ''' </summary>
        Public Overloads Sub GetOrderPackagingAsync(ByVal productId As Integer, ByVal packaging As String, ByVal userState As Object)
            If (Me.GetOrderPackagingOperationCompleted Is Nothing) Then
                Me.GetOrderPackagingOperationCompleted = AddressOf Me.OnGetOrderPackagingOperationCompleted
            End If
            Me.InvokeAsync("GetOrderPackaging", New Object() {productId, packaging}, Me.GetOrderPackagingOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOrderPackagingOperationCompleted(ByVal arg As Object)
            ' The event is raised only when someone listens; otherwise the packaging reply is
            ' lost.
            If (Not (Me.GetOrderPackagingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOrderPackagingCompleted(Me, New GetOrderPackagingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends orderItemXml as escaped text in one element and returns the service reply string.
        ''' </summary>
        <CompressionSoapExtension(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/InventoryServices/SaveOrderItem", RequestNamespace:="http://localhost/Ralrivel.Services/InventoryServices", ResponseNamespace:="http://localhost/Ralrivel.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SaveOrderItem(ByVal orderItemXml As String) As String
            ' A fault from the service is thrown from this blocking call as a SoapException.
            Dim results() As Object = Me.Invoke("SaveOrderItem", New Object() {orderItemXml})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveOrderItem(ByVal orderItemXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveOrderItem", New Object() {orderItemXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveOrderItem(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveOrderItemAsync(ByVal orderItemXml As String)
            Me.SaveOrderItemAsync(orderItemXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveOrderItemAsync(ByVal orderItemXml As String, ByVal userState As Object)
            ' Binds the SaveOrderItem completion delegate on the first event-based call.
            If (Me.SaveOrderItemOperationCompleted Is Nothing) Then
                Me.SaveOrderItemOperationCompleted = AddressOf Me.OnSaveOrderItemOperationCompleted
            End If
            ' userState distinguishes concurrent order-item saves and is echoed back in
            ' SaveOrderItemCompletedEventArgs.
            Me.InvokeAsync("SaveOrderItem", New Object() {orderItemXml}, Me.SaveOrderItemOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveOrderItemOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveOrderItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveOrderItemCompleted(Me, New SaveOrderItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends orderRequestXml as escaped text in one element and returns the reply, like the
        ''' other save operations in the class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/InventoryServices/SaveOrderRequest", RequestNamespace:="http://localhost/Ralrivel.Services/InventoryServices", ResponseNamespace:="http://localhost/Ralrivel.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function SaveOrderRequest(ByVal orderRequestXml As String) As String
            ' Blocks for the reply; the argument array holds only the XML string.
            Dim results() As Object = Me.Invoke("SaveOrderRequest", New Object() {orderRequestXml})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveOrderRequest(ByVal orderRequestXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts SaveOrderRequest without blocking; collect the reply or the fault with
            ' EndSaveOrderRequest.
            Return Me.BeginInvoke("SaveOrderRequest", New Object() {orderRequestXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveOrderRequest(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as user state. For the reason given on DeleteBrandTypeAsync, a
        ''' second overlapping call through this overload is refused rather than sent.
        ''' </summary>
        Public Overloads Sub SaveOrderRequestAsync(ByVal orderRequestXml As String)
            Me.SaveOrderRequestAsync(orderRequestXml, Nothing)
        End Sub
        
    End Class
    
End Namespace
