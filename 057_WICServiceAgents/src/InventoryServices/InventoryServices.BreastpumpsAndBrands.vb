' Acts as the client side of a SOAP inventory service by passing every call through the Invoke,
' BeginInvoke, EndInvoke and InvokeAsync methods inherited from SoapHttpClientProtocol. Each
' operation is exposed three ways: a blocking call, a Begin/End pair, and an event-based XxxAsync
' call. Arguments travel as a positional Object array whose order must match the wrapped request
' element, and slot 0 of the reply array holds the return value. On the event path, each XxxAsync
' method lazily caches a completion delegate in a field, and the matching OnXxxOperationCompleted
' handler later raises the public Completed event only when it has subscribers. Option Strict Off
' lets narrowing conversions compile without checks anywhere in this file.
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
        
        ''' <summary>
        ''' Completion callback for the GetConsignedBreastpumpItems1 operation. Its parameter is
        ''' typed Object to fit the delegate that InvokeAsync calls back, so the real
        ''' InvokeCompletedEventArgs has to be recovered by a cast before anything can be read from
        ''' it.
        ''' </summary>
        Private Sub OnGetConsignedBreastpumpItems1OperationCompleted(ByVal arg As Object)
            ' VB exposes the hidden delegate behind an event as its name plus "Event". Testing it
            ' for Nothing skips building the args object when no handler is attached, because
            ' RaiseEvent would then do nothing.
            If (Not (Me.GetConsignedBreastpumpItems1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed on as the whole array together with Error, Cancelled and
                ' UserState. Subscribers therefore get the reply, any exception the call produced,
                ' the cancel flag and the token they supplied when starting the call.
                RaiseEvent GetConsignedBreastpumpItems1Completed(Me, New GetConsignedBreastpumpItems1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.WebMethodAttribute(MessageName:="GetConsignedBreastpumpItems2"),  _
         CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetProductsFromConsignedBreastpu"& _ 
            "mpItems", RequestElementName:="GetProductsFromConsignedBreastpumpItems", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseElementName:="GetProductsFromConsignedBreastpumpItemsResponse", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetConsignedBreastpumpItems() As <System.Xml.Serialization.XmlElementAttribute("GetProductsFromConsignedBreastpumpItemsResult")> String
            ' The string must equal the MessageName in the attribute above, not this method's own
            ' name, because Invoke finds the operation's metadata by that name. On the wire the
            ' request element is GetProductsFromConsignedBreastpumpItems, set by
            ' RequestElementName, so the client-side name and the server operation differ. New
            ' Object(-1) {} has upper bound -1, which means 0 elements, because the operation
            ' takes no arguments.
            Dim results() As Object = Me.Invoke("GetConsignedBreastpumpItems2", New Object(-1) {})
            ' Invoke returns one slot per return or out value. With no out parameters only slot 0
            ' exists, and it holds the GetProductsFromConsignedBreastpumpItemsResult element,
            ' which CType narrows to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetConsignedBreastpumpItems2(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The Begin/End pair keeps the "2" from the
            ' MessageName while the blocking method does not, so search by either name when
            ' tracing calls. The IAsyncResult returned must go to EndGetConsignedBreastpumpItems2
            ' to get the value.
            Return Me.BeginInvoke("GetConsignedBreastpumpItems2", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetConsignedBreastpumpItems2(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits for the reply if it has not yet arrived and rethrows any failure
            ' from the call. A successful reply then yields the same one-slot array as the
            ' blocking path.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetConsignedBreastpumpItems2Async()
            ' Forwards with a Nothing user state, so the UserState seen in the Completed event for
            ' this call will be Nothing.
            Me.GetConsignedBreastpumpItems2Async(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetConsignedBreastpumpItems2Async(ByVal userState As Object)
            ' The completion delegate is created only on the first event-based call. It is then
            ' kept in this field and reused by every later call on the same instance.
            If (Me.GetConsignedBreastpumpItems2OperationCompleted Is Nothing) Then
                Me.GetConsignedBreastpumpItems2OperationCompleted = AddressOf Me.OnGetConsignedBreastpumpItems2OperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply, an error or a cancellation arrives, it
            ' calls the cached delegate, which leads into
            ' OnGetConsignedBreastpumpItems2OperationCompleted. The userState passed here is also
            ' the token that CancelAsync accepts to cancel this particular call.
            Me.InvokeAsync("GetConsignedBreastpumpItems2", New Object(-1) {}, Me.GetConsignedBreastpumpItems2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same unwrapping as the handler for the "1" operation, but it raises
        ''' GetConsignedBreastpumpItems2Completed. That event is the one the
        ''' GetConsignedBreastpumpItems2Async overloads lead to.
        ''' </summary>
        Private Sub OnGetConsignedBreastpumpItems2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetConsignedBreastpumpItems2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The operation-specific args type receives the raw Results array rather than an
                ' already cast string.
                RaiseEvent GetConsignedBreastpumpItems2Completed(Me, New GetConsignedBreastpumpItems2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/SaveLoanBreastpumpLocation", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveLoanBreastpumpLocation(ByVal inventoryItem As String) As Object
            ' Unlike the other value-returning operations here, slot 0 is handed back as Object
            ' without a cast. Callers must check or cast its runtime type themselves. The single
            ' inventoryItem string is the only element of the argument array.
            Dim results() As Object = Me.Invoke("SaveLoanBreastpumpLocation", New Object() {inventoryItem})
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveLoanBreastpumpLocation(ByVal inventoryItem As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array here must match the blocking call's array element for element,
            ' because both are serialized against the same method metadata.
            Return Me.BeginInvoke("SaveLoanBreastpumpLocation", New Object() {inventoryItem}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveLoanBreastpumpLocation(ByVal asyncResult As System.IAsyncResult) As Object
            ' The reply slot is returned uncast, just as in the blocking
            ' SaveLoanBreastpumpLocation.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveLoanBreastpumpLocationAsync(ByVal inventoryItem As String)
            ' Passes Nothing as the user state, so completion args will carry no caller token.
            Me.SaveLoanBreastpumpLocationAsync(inventoryItem, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveLoanBreastpumpLocationAsync(ByVal inventoryItem As String, ByVal userState As Object)
            ' The delegate is cached lazily in a field shared by all event-based
            ' SaveLoanBreastpumpLocation calls on this instance.
            If (Me.SaveLoanBreastpumpLocationOperationCompleted Is Nothing) Then
                Me.SaveLoanBreastpumpLocationOperationCompleted = AddressOf Me.OnSaveLoanBreastpumpLocationOperationCompleted
            End If
            ' InvokeAsync sends inventoryItem in a one-element array, matching the blocking and
            ' Begin forms. When the call finishes, OnSaveLoanBreastpumpLocationOperationCompleted
            ' is reached through the cached delegate.
            Me.InvokeAsync("SaveLoanBreastpumpLocation", New Object() {inventoryItem}, Me.SaveLoanBreastpumpLocationOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveLoanBreastpumpLocationOperationCompleted(ByVal arg As Object)
            ' With no subscriber to SaveLoanBreastpumpLocationCompleted, the finished call's
            ' outcome, including any error, is dropped here without being reported.
            If (Not (Me.SaveLoanBreastpumpLocationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array is forwarded whole to the operation's own args type, along
                ' with the error, cancel flag and caller token.
                RaiseEvent SaveLoanBreastpumpLocationCompleted(Me, New SaveLoanBreastpumpLocationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/RetireInventoryItem", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub RetireInventoryItem(ByVal inventoryItem As String)
            ' A Sub with no reply value, so Invoke's result array is discarded. Success is
            ' signalled only by Invoke returning normally, and a SOAP fault from the service
            ' surfaces as an exception thrown from this call.
            Me.Invoke("RetireInventoryItem", New Object() {inventoryItem})
        End Sub
        
        '''<remarks/>
        Public Function BeginRetireInventoryItem(ByVal inventoryItem As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of RetireInventoryItem. The caller still has to finish it with
            ' EndRetireInventoryItem.
            Return Me.BeginInvoke("RetireInventoryItem", New Object() {inventoryItem}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndRetireInventoryItem(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke is needed even though nothing is returned, because it is where a fault
            ' from the service is rethrown.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RetireInventoryItemAsync(ByVal inventoryItem As String)
            ' Convenience overload that supplies Nothing as the user state.
            Me.RetireInventoryItemAsync(inventoryItem, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RetireInventoryItemAsync(ByVal inventoryItem As String, ByVal userState As Object)
            ' Lazily caches the completion delegate so repeated retire calls reuse one instance.
            If (Me.RetireInventoryItemOperationCompleted Is Nothing) Then
                Me.RetireInventoryItemOperationCompleted = AddressOf Me.OnRetireInventoryItemOperationCompleted
            End If
            ' The single inventoryItem argument goes out asynchronously. Completion is routed to
            ' OnRetireInventoryItemOperationCompleted.
            Me.InvokeAsync("RetireInventoryItem", New Object() {inventoryItem}, Me.RetireInventoryItemOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetireInventoryItemOperationCompleted(ByVal arg As Object)
            ' The event's hidden delegate is checked first, so nothing is allocated when no
            ' handler is attached.
            If (Not (Me.RetireInventoryItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no return value there are no Results to carry, so the plain
                ' AsyncCompletedEventArgs is raised. Subscribers see only Error, Cancelled and
                ' UserState.
                RaiseEvent RetireInventoryItemCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/SaveInventoryReplacement", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveInventoryReplacement(ByVal dateReceived As Date, ByVal productId As Integer, ByVal quantity As Integer, ByVal serialNbr As String, ByVal inventoryId As Integer, ByVal locationId As Integer, ByVal notes As String) As String
            ' The seven values are packed in declared order because each position is serialized
            ' under the matching request element: 0 dateReceived, 1 productId, 2 quantity, 3
            ' serialNbr, 4 inventoryId, 5 locationId, 6 notes. Swapping two Integer entries, such
            ' as productId and inventoryId, would still serialize without error but would send
            ' each value under the wrong element.
            Dim results() As Object = Me.Invoke("SaveInventoryReplacement", New Object() {dateReceived, productId, quantity, serialNbr, inventoryId, locationId, notes})
            ' The service's answer for the replacement comes back in slot 0 and is narrowed to
            ' String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveInventoryReplacement(ByVal dateReceived As Date, ByVal productId As Integer, ByVal quantity As Integer, ByVal serialNbr As String, ByVal inventoryId As Integer, ByVal locationId As Integer, ByVal notes As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Repeats the same seven-element order as the blocking call and the Async overload.
            ' All three arrays must be changed together if the signature changes.
            Return Me.BeginInvoke("SaveInventoryReplacement", New Object() {dateReceived, productId, quantity, serialNbr, inventoryId, locationId, notes}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveInventoryReplacement(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke rethrows any failure from the begun call. Otherwise slot 0 holds the
            ' string reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveInventoryReplacementAsync(ByVal dateReceived As Date, ByVal productId As Integer, ByVal quantity As Integer, ByVal serialNbr As String, ByVal inventoryId As Integer, ByVal locationId As Integer, ByVal notes As String)
            ' Forwards all seven arguments unchanged and appends Nothing as the user state.
            Me.SaveInventoryReplacementAsync(dateReceived, productId, quantity, serialNbr, inventoryId, locationId, notes, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveInventoryReplacementAsync(ByVal dateReceived As Date, ByVal productId As Integer, ByVal quantity As Integer, ByVal serialNbr As String, ByVal inventoryId As Integer, ByVal locationId As Integer, ByVal notes As String, ByVal userState As Object)
            ' The completion delegate for replacements is created once per instance and then
            ' reused.
            If (Me.SaveInventoryReplacementOperationCompleted Is Nothing) Then
                Me.SaveInventoryReplacementOperationCompleted = AddressOf Me.OnSaveInventoryReplacementOperationCompleted
            End If
            ' The argument array has the same positional layout as the blocking and Begin forms.
            ' The userState is kept for completion reporting and cancellation.
            Me.InvokeAsync("SaveInventoryReplacement", New Object() {dateReceived, productId, quantity, serialNbr, inventoryId, locationId, notes}, Me.SaveInventoryReplacementOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveInventoryReplacementOperationCompleted(ByVal arg As Object)
            ' Skips building the completion args when SaveInventoryReplacementCompleted has no
            ' subscribers.
            If (Not (Me.SaveInventoryReplacementCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the whole result array to the operation-specific args type, so
                ' subscribers read the reply string from there.
                RaiseEvent SaveInventoryReplacementCompleted(Me, New SaveInventoryReplacementCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/DoesInventoryItemExists", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DoesInventoryItemExists(ByVal inventoryId As Integer, ByVal serialNo As String) As String
            ' inventoryId is sent at position 0 and serialNo at position 1. The reply is declared
            ' as String rather than Boolean, so whatever the service writes is passed to the
            ' caller as text.
            Dim results() As Object = Me.Invoke("DoesInventoryItemExists", New Object() {inventoryId, serialNo})
            ' Slot 0 holds the existence answer as a String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDoesInventoryItemExists(ByVal inventoryId As Integer, ByVal serialNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-element argument order as the blocking call.
            Return Me.BeginInvoke("DoesInventoryItemExists", New Object() {inventoryId, serialNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDoesInventoryItemExists(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the begun existence check, rethrowing any failure and otherwise returning
            ' slot 0 as a String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DoesInventoryItemExistsAsync(ByVal inventoryId As Integer, ByVal serialNo As String)
            ' Passes Nothing as the user state, so the completion args carry no caller token.
            Me.DoesInventoryItemExistsAsync(inventoryId, serialNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DoesInventoryItemExistsAsync(ByVal inventoryId As Integer, ByVal serialNo As String, ByVal userState As Object)
            ' The delegate field stays Nothing until the first event-based existence check, then
            ' holds the handler for all later ones.
            If (Me.DoesInventoryItemExistsOperationCompleted Is Nothing) Then
                Me.DoesInventoryItemExistsOperationCompleted = AddressOf Me.OnDoesInventoryItemExistsOperationCompleted
            End If
            ' Sends the two arguments without blocking. The outcome is delivered through
            ' OnDoesInventoryItemExistsOperationCompleted.
            Me.InvokeAsync("DoesInventoryItemExists", New Object() {inventoryId, serialNo}, Me.DoesInventoryItemExistsOperationCompleted, userState)
        End Sub
        
        Private Sub OnDoesInventoryItemExistsOperationCompleted(ByVal arg As Object)
            ' Raising is skipped when DoesInventoryItemExistsCompleted has no handlers.
            If (Not (Me.DoesInventoryItemExistsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array goes to the operation's own args type unchanged.
                RaiseEvent DoesInventoryItemExistsCompleted(Me, New DoesInventoryItemExistsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetManufacturers", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetManufacturers() As String
            ' A parameterless read, so the argument array is empty (upper bound -1). The
            ' manufacturers come back as a single String in slot 0.
            Dim results() As Object = Me.Invoke("GetManufacturers", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetManufacturers(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of GetManufacturers with the same empty argument array.
            Return Me.BeginInvoke("GetManufacturers", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetManufacturers(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits for and checks the reply before slot 0 is narrowed to String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetManufacturersAsync()
            ' Supplies Nothing as the user state.
            Me.GetManufacturersAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetManufacturersAsync(ByVal userState As Object)
            ' Lazily creates the shared completion delegate for GetManufacturers calls.
            If (Me.GetManufacturersOperationCompleted Is Nothing) Then
                Me.GetManufacturersOperationCompleted = AddressOf Me.OnGetManufacturersOperationCompleted
            End If
            ' The empty argument array goes out asynchronously, and completion arrives in
            ' OnGetManufacturersOperationCompleted.
            Me.InvokeAsync("GetManufacturers", New Object(-1) {}, Me.GetManufacturersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetManufacturersOperationCompleted(ByVal arg As Object)
            ' No args object is built unless GetManufacturersCompleted has a subscriber.
            If (Not (Me.GetManufacturersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the reply array, error, cancel flag and caller token to the
                ' manufacturers args type.
                RaiseEvent GetManufacturersCompleted(Me, New GetManufacturersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetBrands", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBrands() As String
            ' Another parameterless read. The brands list is returned as one String taken from
            ' slot 0.
            Dim results() As Object = Me.Invoke("GetBrands", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBrands(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetBrands without blocking. The reply must be collected through EndGetBrands.
            Return Me.BeginInvoke("GetBrands", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBrands(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure of the begun call, otherwise narrows slot 0 to String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBrandsAsync()
            ' Overload without a caller token, so Nothing is forwarded.
            Me.GetBrandsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBrandsAsync(ByVal userState As Object)
            ' Cached delegate, created on first use and shared by later GetBrandsAsync calls.
            If (Me.GetBrandsOperationCompleted Is Nothing) Then
                Me.GetBrandsOperationCompleted = AddressOf Me.OnGetBrandsOperationCompleted
            End If
            ' The empty argument array is sent asynchronously, and OnGetBrandsOperationCompleted
            ' receives the outcome.
            Me.InvokeAsync("GetBrands", New Object(-1) {}, Me.GetBrandsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBrandsOperationCompleted(ByVal arg As Object)
            ' The args object is not built when GetBrandsCompleted has no handlers.
            If (Not (Me.GetBrandsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply array is handed whole to the brands args type.
                RaiseEvent GetBrandsCompleted(Me, New GetBrandsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetBrandTypes", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBrandTypes() As String
            ' Parameterless read of brand types, with the result narrowed from slot 0 to String.
            Dim results() As Object = Me.Invoke("GetBrandTypes", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBrandTypes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same empty argument array.
            Return Me.BeginInvoke("GetBrandTypes", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBrandTypes(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke surfaces any failure. Slot 0 is returned as a String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBrandTypesAsync()
            ' Forwards with Nothing as the user state.
            Me.GetBrandTypesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBrandTypesAsync(ByVal userState As Object)
            ' The completion delegate for brand types is built once and kept on the instance.
            If (Me.GetBrandTypesOperationCompleted Is Nothing) Then
                Me.GetBrandTypesOperationCompleted = AddressOf Me.OnGetBrandTypesOperationCompleted
            End If
            ' InvokeAsync routes the finished call to OnGetBrandTypesOperationCompleted.
            Me.InvokeAsync("GetBrandTypes", New Object(-1) {}, Me.GetBrandTypesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBrandTypesOperationCompleted(ByVal arg As Object)
            ' Completion is reported only when GetBrandTypesCompleted has at least one subscriber.
            If (Not (Me.GetBrandTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed into the brand types args
                ' type.
                RaiseEvent GetBrandTypesCompleted(Me, New GetBrandTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/SaveManufacturer", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveManufacturer(ByVal manufacturer As String) As String
            ' The manufacturer travels as one string in a one-element array. The service's reply
            ' is narrowed from slot 0 to String.
            Dim results() As Object = Me.Invoke("SaveManufacturer", New Object() {manufacturer})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveManufacturer(ByVal manufacturer As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form sends the same single-string argument.
            Return Me.BeginInvoke("SaveManufacturer", New Object() {manufacturer}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveManufacturer(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the save reply, or rethrows any failure of the begun call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveManufacturerAsync(ByVal manufacturer As String)
            ' Forwards the manufacturer string with Nothing as the user state.
            Me.SaveManufacturerAsync(manufacturer, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveManufacturerAsync(ByVal manufacturer As String, ByVal userState As Object)
            ' Lazily caches the delegate used for every event-based SaveManufacturer call on this
            ' instance.
            If (Me.SaveManufacturerOperationCompleted Is Nothing) Then
                Me.SaveManufacturerOperationCompleted = AddressOf Me.OnSaveManufacturerOperationCompleted
            End If
            ' Sends the one-element array without blocking, and completion arrives in
            ' OnSaveManufacturerOperationCompleted.
            Me.InvokeAsync("SaveManufacturer", New Object() {manufacturer}, Me.SaveManufacturerOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveManufacturerOperationCompleted(ByVal arg As Object)
            ' No event args are created when SaveManufacturerCompleted has no subscribers.
            If (Not (Me.SaveManufacturerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the reply array and call status to the manufacturer save args type.
                RaiseEvent SaveManufacturerCompleted(Me, New SaveManufacturerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/SaveBrand", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveBrand(ByVal manufacturerBrand As String) As String
            ' manufacturerBrand is sent as one string, and the reply comes back as a String from
            ' slot 0.
            Dim results() As Object = Me.Invoke("SaveBrand", New Object() {manufacturerBrand})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveBrand(ByVal manufacturerBrand As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form sends the same single-element array as the blocking call.
            Return Me.BeginInvoke("SaveBrand", New Object() {manufacturerBrand}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveBrand(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits for the reply and checks it, then slot 0 is cast to String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveBrandAsync(ByVal manufacturerBrand As String)
            ' Forwards the brand string with a Nothing user state.
            Me.SaveBrandAsync(manufacturerBrand, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveBrandAsync(ByVal manufacturerBrand As String, ByVal userState As Object)
            ' The brand-save completion delegate is created once and then reused.
            If (Me.SaveBrandOperationCompleted Is Nothing) Then
                Me.SaveBrandOperationCompleted = AddressOf Me.OnSaveBrandOperationCompleted
            End If
            ' The call is queued without blocking, and its result is delivered via
            ' OnSaveBrandOperationCompleted.
            Me.InvokeAsync("SaveBrand", New Object() {manufacturerBrand}, Me.SaveBrandOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveBrandOperationCompleted(ByVal arg As Object)
            ' RaiseEvent is reached only when SaveBrandCompleted has a handler attached.
            If (Not (Me.SaveBrandCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply array, error, cancel flag and caller token go to the brand save args
                ' type.
                RaiseEvent SaveBrandCompleted(Me, New SaveBrandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/SaveBrandType", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveBrandType(ByVal manufacturerBrandType As String) As String
            ' manufacturerBrandType is sent as the single argument, and slot 0 of the reply is
            ' narrowed to String.
            Dim results() As Object = Me.Invoke("SaveBrandType", New Object() {manufacturerBrandType})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveBrandType(ByVal manufacturerBrandType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same one-element argument array.
            Return Me.BeginInvoke("SaveBrandType", New Object() {manufacturerBrandType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveBrandType(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure from the begun call, otherwise returns slot 0 as a String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveBrandTypeAsync(ByVal manufacturerBrandType As String)
            ' Supplies Nothing as the user state for callers that do not need a token.
            Me.SaveBrandTypeAsync(manufacturerBrandType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveBrandTypeAsync(ByVal manufacturerBrandType As String, ByVal userState As Object)
            ' Lazily caches the completion delegate for brand type saves on this instance.
            If (Me.SaveBrandTypeOperationCompleted Is Nothing) Then
                Me.SaveBrandTypeOperationCompleted = AddressOf Me.OnSaveBrandTypeOperationCompleted
            End If
            ' Sends the argument without blocking. OnSaveBrandTypeOperationCompleted handles the
            ' outcome.
            Me.InvokeAsync("SaveBrandType", New Object() {manufacturerBrandType}, Me.SaveBrandTypeOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveBrandTypeOperationCompleted(ByVal arg As Object)
            ' Skips building args when SaveBrandTypeCompleted has no subscribers.
            If (Not (Me.SaveBrandTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the whole Results array and call status to the brand type save args
                ' type.
                RaiseEvent SaveBrandTypeCompleted(Me, New SaveBrandTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
