' Gives callers client-side access to a remote inventory SOAP service: deleting manufacturers,
' brands and brand types; saving products, inventory and suppliers; and reading inventory lists,
' suppliers, product items, order requests, orders and order packaging. Most operations are
' offered in three forms that all go through the inherited SOAP client: a blocking call through
' Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an event-based call through
' InvokeAsync. Each event-based form lazily stores one callback delegate in a field for its
' operation. That callback turns the framework's completion data into an operation-specific event.
' Every reply is read as the first element of the returned object array and cast to String.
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/DeleteManufacturer", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteManufacturer(ByVal manufacturerId As Integer) As String
            ' Invoke looks up SOAP metadata on this class by the method name it is given, so this
            ' string must equal this function's own name. That lookup is how the Begin and Async
            ' variants, which carry no attributes, still use the SOAP action, namespaces and
            ' CompressionSoapExtensionAttribute declared on this function. Renaming the function
            ' without changing every "DeleteManufacturer" string breaks all three forms at run
            ' time.
            Dim results() As Object = Me.Invoke("DeleteManufacturer", New Object() {manufacturerId})
            ' In the wrapped parameter style the result array holds the return value at index 0,
            ' followed by any out parameters. This operation has none, so only index 0 is read. A
            ' SOAP fault surfaces as an exception from Invoke before this line runs.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteManufacturer(ByVal manufacturerId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once while the request runs in the background, and the optional callback
            ' fires when it ends. The caller must pass the returned IAsyncResult to
            ' EndDeleteManufacturer to get the reply string or the exception.
            Return Me.BeginInvoke("DeleteManufacturer", New Object() {manufacturerId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteManufacturer(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the call started by BeginDeleteManufacturer finishes. It then
            ' either returns the result array or throws the error the call met, so failures on
            ' this path appear here rather than inside the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteManufacturerAsync(ByVal manufacturerId As Integer)
            ' Passing Nothing as userState leaves the caller no token to tell this call apart from
            ' others or to cancel it through CancelAsync.
            Me.DeleteManufacturerAsync(manufacturerId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteManufacturerAsync(ByVal manufacturerId As Integer, ByVal userState As Object)
            ' The delegate is created only on the first event-based call and is then reused, so
            ' every later DeleteManufacturerAsync call hands the same callback to InvokeAsync.
            If (Me.DeleteManufacturerOperationCompleted Is Nothing) Then
                Me.DeleteManufacturerOperationCompleted = AddressOf Me.OnDeleteManufacturerOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the completion
            ' callback runs on that context, such as a UI thread, rather than on an arbitrary
            ' worker thread. userState identifies this pending call, both for matching the
            ' completion and for CancelAsync.
            Me.InvokeAsync("DeleteManufacturer", New Object() {manufacturerId}, Me.DeleteManufacturerOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished DeleteManufacturerAsync call, including failed and cancelled
        ''' ones. The base class always supplies an InvokeCompletedEventArgs as arg, which is why
        ''' the unchecked CType below is used.
        ''' </summary>
        Private Sub OnDeleteManufacturerOperationCompleted(ByVal arg As Object)
            ' DeleteManufacturerCompletedEvent is the hidden field behind the
            ' DeleteManufacturerCompleted event and is Nothing while no handler is attached. In
            ' that case the outcome, including any error, is dropped without building event
            ' arguments.
            If (Not (Me.DeleteManufacturerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the typed arguments. A
                ' handler can then check Error and Cancelled before touching the reply, and can
                ' match the completion to the userState it passed in.
                RaiseEvent DeleteManufacturerCompleted(Me, New DeleteManufacturerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/DeleteBrand", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteBrand(ByVal manufacturerBrandId As Integer) As String
            ' Follows the DeleteManufacturer pattern: "DeleteBrand" must stay equal to this
            ' function's name, because the Begin and Async variants reach this method's attributes
            ' through that string. The two attributes appear in the opposite order here, which has
            ' no effect.
            Dim results() As Object = Me.Invoke("DeleteBrand", New Object() {manufacturerBrandId})
            ' Index 0 holds the service's reply string. With Option Strict Off, the explicit CType
            ' is still what turns the Object into a String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteBrand(ByVal manufacturerBrandId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array must list values in the web method's parameter order, because the
            ' values are matched to request elements by position.
            Return Me.BeginInvoke("DeleteBrand", New Object() {manufacturerBrandId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteBrand(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Call this with the IAsyncResult returned by BeginDeleteBrand. The String cast
            ' assumes the reply is text, as with every operation here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteBrandAsync(ByVal manufacturerBrandId As Integer)
            ' Forwards to the two-parameter overload with Nothing as userState.
            Me.DeleteBrandAsync(manufacturerBrandId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteBrandAsync(ByVal manufacturerBrandId As Integer, ByVal userState As Object)
            If (Me.DeleteBrandOperationCompleted Is Nothing) Then
                ' The delegate is shared by all DeleteBrandAsync calls made on this instance, so
                ' concurrent calls all complete through OnDeleteBrandOperationCompleted.
                Me.DeleteBrandOperationCompleted = AddressOf Me.OnDeleteBrandOperationCompleted
            End If
            Me.InvokeAsync("DeleteBrand", New Object() {manufacturerBrandId}, Me.DeleteBrandOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteBrandOperationCompleted(ByVal arg As Object)
            ' Without an attached DeleteBrandCompleted handler, completed calls are silently
            ' ignored, so subscribe before calling DeleteBrandAsync.
            If (Not (Me.DeleteBrandCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' DeleteBrandCompletedEventArgs is built fresh for each completion from the
                ' framework's arguments. Nothing from a previous call is carried over.
                RaiseEvent DeleteBrandCompleted(Me, New DeleteBrandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/DeleteBrandType", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteBrandType(ByVal manufacturerBrandTypeId As String) As String
            ' Unlike the other two deletions, the brand type identifier is sent as a String. The
            ' client applies no conversion or check, so the value is passed through unchanged.
            Dim results() As Object = Me.Invoke("DeleteBrandType", New Object() {manufacturerBrandTypeId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteBrandType(ByVal manufacturerBrandTypeId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The String identifier goes into the same one-element array used by DeleteBrandType,
            ' which keeps the three forms sending identical requests.
            Return Me.BeginInvoke("DeleteBrandType", New Object() {manufacturerBrandTypeId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteBrandType(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The cast reads only the first result element, matching the single String return
            ' value declared by DeleteBrandType.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteBrandTypeAsync(ByVal manufacturerBrandTypeId As String)
            Me.DeleteBrandTypeAsync(manufacturerBrandTypeId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteBrandTypeAsync(ByVal manufacturerBrandTypeId As String, ByVal userState As Object)
            If (Me.DeleteBrandTypeOperationCompleted Is Nothing) Then
                ' Created on first use only. Assigning it again on each call would be harmless but
                ' would allocate a new delegate every time.
                Me.DeleteBrandTypeOperationCompleted = AddressOf Me.OnDeleteBrandTypeOperationCompleted
            End If
            Me.InvokeAsync("DeleteBrandType", New Object() {manufacturerBrandTypeId}, Me.DeleteBrandTypeOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteBrandTypeOperationCompleted(ByVal arg As Object)
            ' The same handler guard as the other operations: no subscriber means no event
            ' arguments are built and the result is discarded.
            If (Not (Me.DeleteBrandTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteBrandTypeCompleted(Me, New DeleteBrandTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/SaveProduct", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveProduct(ByVal productXml As String) As String
            ' productXml is sent as one string parameter, so the client does not parse or validate
            ' the XML. The serializer sends it as text content, and the service's reply comes back
            ' as a string.
            Dim results() As Object = Me.Invoke("SaveProduct", New Object() {productXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveProduct(ByVal productXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same "SaveProduct" key as the blocking call, so the asynchronous request
            ' carries the same SOAP action and extension attribute.
            Return Me.BeginInvoke("SaveProduct", New Object() {productXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveProduct(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A fault raised by the service while saving is rethrown from EndInvoke here, not
            ' reported through the callback.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveProductAsync(ByVal productXml As String)
            ' Forwards with Nothing as userState, so several overlapping SaveProductAsync calls
            ' made this way cannot be told apart in the completion event.
            Me.SaveProductAsync(productXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveProductAsync(ByVal productXml As String, ByVal userState As Object)
            If (Me.SaveProductOperationCompleted Is Nothing) Then
                Me.SaveProductOperationCompleted = AddressOf Me.OnSaveProductOperationCompleted
            End If
            ' The callback delegate passed here is the field set just above, which guarantees it
            ' is never Nothing when InvokeAsync receives it.
            Me.InvokeAsync("SaveProduct", New Object() {productXml}, Me.SaveProductOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveProductOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveProductCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler should check Error and Cancelled on SaveProductCompletedEventArgs
                ' before using the reply, because failed saves also reach this event.
                RaiseEvent SaveProductCompleted(Me, New SaveProductCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetBFInventoryList", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBFInventoryList(ByVal productID As Integer, ByVal ID As String) As String
            ' The two values are placed as productID then ID. Swapping them would send the Integer
            ' where the service expects the String, and the reverse.
            Dim results() As Object = Me.Invoke("GetBFInventoryList", New Object() {productID, ID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBFInventoryList(ByVal productID As Integer, ByVal ID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same two-element array as GetBFInventoryList. A change to the parameter
            ' list must be made in the blocking, Begin and both Async methods, since each builds
            ' its own array.
            Return Me.BeginInvoke("GetBFInventoryList", New Object() {productID, ID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBFInventoryList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the inventory list exactly as the service sent it, as one string. No parsing
            ' happens on the client.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBFInventoryListAsync(ByVal productID As Integer, ByVal ID As String)
            ' Passes both values through unchanged and adds Nothing as userState.
            Me.GetBFInventoryListAsync(productID, ID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBFInventoryListAsync(ByVal productID As Integer, ByVal ID As String, ByVal userState As Object)
            If (Me.GetBFInventoryListOperationCompleted Is Nothing) Then
                Me.GetBFInventoryListOperationCompleted = AddressOf Me.OnGetBFInventoryListOperationCompleted
            End If
            ' userState is not sent to the service. It only travels with the pending call so that
            ' OnGetBFInventoryListOperationCompleted can hand it back.
            Me.InvokeAsync("GetBFInventoryList", New Object() {productID, ID}, Me.GetBFInventoryListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBFInventoryListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBFInventoryListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event sender is this client instance, so one handler can serve several
                ' client objects by inspecting the sender.
                RaiseEvent GetBFInventoryListCompleted(Me, New GetBFInventoryListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/SaveInventory", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveInventory(ByVal inventory As String) As String
            ' The inventory is sent as a single string parameter. Its format is left to the
            ' service, since the client never inspects it.
            Dim results() As Object = Me.Invoke("SaveInventory", New Object() {inventory})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveInventory(ByVal inventory As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback receives the IAsyncResult and should call EndSaveInventory with it to
            ' collect the outcome.
            Return Me.BeginInvoke("SaveInventory", New Object() {inventory}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveInventory(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveInventoryAsync(ByVal inventory As String)
            ' Forwards with Nothing as userState.
            Me.SaveInventoryAsync(inventory, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveInventoryAsync(ByVal inventory As String, ByVal userState As Object)
            If (Me.SaveInventoryOperationCompleted Is Nothing) Then
                Me.SaveInventoryOperationCompleted = AddressOf Me.OnSaveInventoryOperationCompleted
            End If
            ' Completion is reported through SaveInventoryCompleted only when a handler is
            ' attached at the time the call finishes.
            Me.InvokeAsync("SaveInventory", New Object() {inventory}, Me.SaveInventoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveInventoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveInventoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error from the framework is carried into SaveInventoryCompletedEventArgs,
                ' because exceptions on the event-based path are never thrown to the caller.
                RaiseEvent SaveInventoryCompleted(Me, New SaveInventoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetSupplier", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSupplier(ByVal externalVendorId As Integer) As String
            ' The Integer externalVendorId is the only request value, and the supplier comes back
            ' as a single string.
            Dim results() As Object = Me.Invoke("GetSupplier", New Object() {externalVendorId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSupplier(ByVal externalVendorId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same single Integer as GetSupplier. Only the way the reply is collected
            ' differs.
            Return Me.BeginInvoke("GetSupplier", New Object() {externalVendorId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSupplier(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the supplier string from index 0 once the background call has finished.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSupplierAsync(ByVal externalVendorId As Integer)
            Me.GetSupplierAsync(externalVendorId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSupplierAsync(ByVal externalVendorId As Integer, ByVal userState As Object)
            If (Me.GetSupplierOperationCompleted Is Nothing) Then
                ' The lazily created delegate means the first GetSupplierAsync call costs one
                ' extra allocation, and every later call reuses it.
                Me.GetSupplierOperationCompleted = AddressOf Me.OnGetSupplierOperationCompleted
            End If
            Me.InvokeAsync("GetSupplier", New Object() {externalVendorId}, Me.GetSupplierOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSupplierOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSupplierCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetSupplierCompletedEventArgs receives the raw results array, so the reply still
                ' sits at index 0 inside it.
                RaiseEvent GetSupplierCompleted(Me, New GetSupplierCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/SaveSupplier", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveSupplier(ByVal externalVendorXml As String) As String
            ' externalVendorXml is sent as text without client-side checks, mirroring SaveProduct.
            Dim results() As Object = Me.Invoke("SaveSupplier", New Object() {externalVendorXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveSupplier(ByVal externalVendorXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The optional callback and asyncState are handed to BeginInvoke unchanged. asyncState
            ' comes back on the IAsyncResult and is never sent to the service.
            Return Me.BeginInvoke("SaveSupplier", New Object() {externalVendorXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveSupplier(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveSupplierAsync(ByVal externalVendorXml As String)
            ' Forwards with Nothing as userState.
            Me.SaveSupplierAsync(externalVendorXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveSupplierAsync(ByVal externalVendorXml As String, ByVal userState As Object)
            If (Me.SaveSupplierOperationCompleted Is Nothing) Then
                Me.SaveSupplierOperationCompleted = AddressOf Me.OnSaveSupplierOperationCompleted
            End If
            ' Identical to the blocking SaveSupplier request on the wire. Only the completion
            ' route differs.
            Me.InvokeAsync("SaveSupplier", New Object() {externalVendorXml}, Me.SaveSupplierOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveSupplierOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveSupplierCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the context captured when SaveSupplierAsync was called, so handlers
                ' that update UI need no extra marshalling.
                RaiseEvent SaveSupplierCompleted(Me, New SaveSupplierCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetProductItems", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProductItems() As String
            ' New Object(-1) {} creates an array whose upper bound is -1, meaning zero elements,
            ' because GetProductItems takes no parameters. The request then contains only the
            ' empty wrapper element.
            Dim results() As Object = Me.Invoke("GetProductItems", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetProductItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Only the callback and state are passed, alongside the same empty argument array.
            Return Me.BeginInvoke("GetProductItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetProductItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The single reply string holds whatever product item data the service returns.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetProductItemsAsync()
            ' Calls the overload that takes only userState, passing Nothing. Its parameterless
            ' signature is what distinguishes it from that overload.
            Me.GetProductItemsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetProductItemsAsync(ByVal userState As Object)
            If (Me.GetProductItemsOperationCompleted Is Nothing) Then
                Me.GetProductItemsOperationCompleted = AddressOf Me.OnGetProductItemsOperationCompleted
            End If
            ' The empty argument array is built again for each call, so calls in flight never
            ' share request arrays.
            Me.InvokeAsync("GetProductItems", New Object(-1) {}, Me.GetProductItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProductItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProductItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As in the other handlers, nothing is raised when GetProductItemsCompleted has no
                ' subscribers.
                RaiseEvent GetProductItemsCompleted(Me, New GetProductItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetOrderRequests", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOrderRequests(ByVal startDate As Date, ByVal endDate As Date, ByVal externalVendorId As Integer) As String
            ' The values go as startDate, endDate, externalVendorId, and the serializer writes
            ' both Dates as xs:dateTime values. The client does not compare the two dates, so any
            ' range is sent as given.
            Dim results() As Object = Me.Invoke("GetOrderRequests", New Object() {startDate, endDate, externalVendorId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOrderRequests(ByVal startDate As Date, ByVal endDate As Date, ByVal externalVendorId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Takes the same three values as GetOrderRequests, followed by the callback and state,
            ' and keeps the same array order.
            Return Me.BeginInvoke("GetOrderRequests", New Object() {startDate, endDate, externalVendorId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOrderRequests(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The result holds the order requests for the given range and vendor as one string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOrderRequestsAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal externalVendorId As Integer)
            ' Forwards all three values with Nothing as userState.
            Me.GetOrderRequestsAsync(startDate, endDate, externalVendorId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOrderRequestsAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal externalVendorId As Integer, ByVal userState As Object)
            If (Me.GetOrderRequestsOperationCompleted Is Nothing) Then
                Me.GetOrderRequestsOperationCompleted = AddressOf Me.OnGetOrderRequestsOperationCompleted
            End If
            ' Each call builds a new array, so the Date values are fixed at call time even if the
            ' caller's variables change before the request is sent.
            Me.InvokeAsync("GetOrderRequests", New Object() {startDate, endDate, externalVendorId}, Me.GetOrderRequestsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOrderRequestsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOrderRequestsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments carry the same four pieces of completion data used by
                ' every other operation.
                RaiseEvent GetOrderRequestsCompleted(Me, New GetOrderRequestsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetOrder", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOrder(ByVal orderRequestId As Integer) As String
            ' orderRequestId is the only parameter, and the order is returned as a string.
            Dim results() As Object = Me.Invoke("GetOrder", New Object() {orderRequestId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOrder(ByVal orderRequestId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The request uses the "GetOrder" metadata, including the
            ' CompressionSoapExtensionAttribute on GetOrder.
            Return Me.BeginInvoke("GetOrder", New Object() {orderRequestId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOrder(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke rethrows any fault from GetOrder here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOrderAsync(ByVal orderRequestId As Integer)
            ' Forwards with Nothing as userState.
            Me.GetOrderAsync(orderRequestId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOrderAsync(ByVal orderRequestId As Integer, ByVal userState As Object)
            If (Me.GetOrderOperationCompleted Is Nothing) Then
                Me.GetOrderOperationCompleted = AddressOf Me.OnGetOrderOperationCompleted
            End If
            ' The shared GetOrderOperationCompleted delegate routes every finished GetOrderAsync
            ' call to OnGetOrderOperationCompleted.
            Me.InvokeAsync("GetOrder", New Object() {orderRequestId}, Me.GetOrderOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOrderOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOrderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetOrderCompleted is raised only when a handler exists. Otherwise the reply is
                ' dropped.
                RaiseEvent GetOrderCompleted(Me, New GetOrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetOrderPackaging", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetOrderPackaging(ByVal productId As Integer, ByVal packaging As String) As String
            ' Sends productId then packaging. The packaging string is passed through unchanged,
            ' and the reply is read from index 0.
            Dim results() As Object = Me.Invoke("GetOrderPackaging", New Object() {productId, packaging})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOrderPackaging(ByVal productId As Integer, ByVal packaging As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same two-element array, in the same order, as GetOrderPackaging.
            Return Me.BeginInvoke("GetOrderPackaging", New Object() {productId, packaging}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOrderPackaging(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Collects the GetOrderPackaging reply after the Begin call has finished, rethrowing
            ' any error the call met.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOrderPackagingAsync(ByVal productId As Integer, ByVal packaging As String)
            ' Forwards to the three-parameter overload with Nothing as userState, so the
            ' completion carries no caller-supplied token.
            Me.GetOrderPackagingAsync(productId, packaging, Nothing)
        End Sub
        
    End Class
    
End Namespace
