' Wraps remote SOAP operations for inventory, products, order forms and item receipts, and each
' operation returns one string from the service. Most operations come in three calling styles that
' share the same operation key and argument order: a blocking call through Invoke, a Begin/End
' pair built on IAsyncResult, and Async overloads that report through a Completed event. The event
' path starts in an Async overload, which creates a per-operation callback field on first use and
' passes it to InvokeAsync. InvokeAsync then calls a private handler, which raises the typed
' event. The callback fields and event subscriptions are per-instance state, and an IAsyncResult
' from a Begin call must be ended on the same instance. Option Strict Off allows implicit
' narrowing and late binding in this file, though each result here is still cast with CType.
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
        Public Function BeginGetBPInventoryReportListItems(ByVal serviceSiteIds() As String, ByVal subClassUse As String, ByVal subClassType As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The returned IAsyncResult must be passed to EndGetBPInventoryReportListItems on this
            ' same instance to collect the result. Nothing here checks that fromDate is not after
            ' toDate.
            Return Me.BeginInvoke("GetBPInventoryReportListItems", New Object() {serviceSiteIds, subClassUse, subClassType, fromDate, toDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBPInventoryReportListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the call finishes. It rethrows any failure from the call, so
            ' errors surface here and not when the call is begun.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Results holds one element per return value, so a wrapped response with a single
            ' string gives a one-element array. A non-string element would make this CType throw
            ' InvalidCastException rather than return Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBPInventoryReportListItemsAsync(ByVal serviceSiteIds() As String, ByVal subClassUse As String, ByVal subClassType As String, ByVal fromDate As Date, ByVal toDate As Date)
            ' Passing Nothing as user state means the completed event cannot tell this call apart
            ' from other calls started without state.
            Me.GetBPInventoryReportListItemsAsync(serviceSiteIds, subClassUse, subClassType, fromDate, toDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBPInventoryReportListItemsAsync(ByVal serviceSiteIds() As String, ByVal subClassUse As String, ByVal subClassType As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            ' This check makes the assignment happen once. The field is not locked, so two first
            ' calls racing on different threads may both assign it. Either way the field ends up
            ' with a delegate to the same handler.
            If (Me.GetBPInventoryReportListItemsOperationCompleted Is Nothing) Then
                ' AddressOf wraps the handler in the callback delegate type that InvokeAsync
                ' expects. Caching it in the field means later calls reuse one delegate instead of
                ' allocating a new one each time.
                Me.GetBPInventoryReportListItemsOperationCompleted = AddressOf Me.OnGetBPInventoryReportListItemsOperationCompleted
            End If
            ' InvokeAsync captures the current synchronization context, so the completed handler
            ' runs there. For example, it runs on the UI thread when the call was started from
            ' one.
            Me.InvokeAsync("GetBPInventoryReportListItems", New Object() {serviceSiteIds, subClassUse, subClassType, fromDate, toDate}, Me.GetBPInventoryReportListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This runs once for every finished asynchronous call, including failed and cancelled
        ''' ones.
        ''' </summary>
        Private Sub OnGetBPInventoryReportListItemsOperationCompleted(ByVal arg As Object)
            ' With no subscriber the result is dropped, and so is any error. A failed asynchronous
            ' call with no handler attached goes unnoticed.
            If (Not (Me.GetBPInventoryReportListItemsCompletedEvent) Is Nothing) Then
                ' Results, Error, Cancelled and UserState are passed through unchanged. Handlers
                ' must check Error and Cancelled before using the result.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the whole Results array inside the event args rather than the
                ' unpacked string, so reading the result is left to the args class.
                RaiseEvent GetBPInventoryReportListItemsCompleted(Me, New GetBPInventoryReportListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetInventory", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetInventory(ByVal inventoryId As Integer) As String
            ' Invoke finds this method's SOAP settings by the name "GetInventory", so the string
            ' must match the method name. The argument array is matched to the parameters by
            ' position, and a server fault is thrown as a SoapException instead of being returned.
            ' The action and namespace strings in the attribute identify the operation to the
            ' service and must match its contract exactly. The address the request goes to comes
            ' from Url, not from those strings.
            Dim results() As Object = Me.Invoke("GetInventory", New Object() {inventoryId})
            ' The single return value sits at index 0. A nil or absent result element casts to
            ' Nothing, so callers must allow for Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInventory(ByVal inventoryId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback passed here runs on whichever thread finishes the request, not on the
            ' caller's synchronization context, so UI code must marshal back itself.
            Return Me.BeginInvoke("GetInventory", New Object() {inventoryId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInventory(ByVal asyncResult As System.IAsyncResult) As String
            ' Calling End before the request finishes blocks the calling thread, and calling it
            ' from the callback avoids that. Remote faults and transport errors are rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 0 holds the GetInventory return value, and a response whose result element is
            ' missing or nil gives Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInventoryAsync(ByVal inventoryId As Integer)
            ' Without a state object there is no key to pass to CancelAsync for this particular
            ' call.
            Me.GetInventoryAsync(inventoryId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInventoryAsync(ByVal inventoryId As Integer, ByVal userState As Object)
            ' Only the first Async call on this instance creates the callback, and every later
            ' call finds it set and reuses it.
            If (Me.GetInventoryOperationCompleted Is Nothing) Then
                ' The delegate is bound to this instance, so completions always report back
                ' through this proxy's own event.
                Me.GetInventoryOperationCompleted = AddressOf Me.OnGetInventoryOperationCompleted
            End If
            ' inventoryId is boxed into the argument array. The array order must follow the
            ' parameters declared on GetInventory, since the call is serialized by position.
            Me.InvokeAsync("GetInventory", New Object() {inventoryId}, Me.GetInventoryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs that InvokeAsync hands back for each call started
        ''' by GetInventoryAsync, on the context captured when that call began.
        ''' </summary>
        Private Sub OnGetInventoryOperationCompleted(ByVal arg As Object)
            ' GetInventoryCompletedEvent is the backing delegate of the GetInventoryCompleted
            ' event. RaiseEvent alone would already do nothing with no subscribers, so this test
            ' only skips building the args object.
            If (Not (Me.GetInventoryCompletedEvent) Is Nothing) Then
                ' On this path the state passed in is an InvokeCompletedEventArgs, and any other
                ' type would make this CType throw inside the callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed request reaches handlers as an Error value on the args rather than as a
                ' thrown exception.
                RaiseEvent GetInventoryCompleted(Me, New GetInventoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/SaveInventoryItem", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveInventoryItem(ByVal inventoryItem As String, ByVal productId As Integer) As String
            ' inventoryItem is sent as the text of a string element. Any XML inside it is escaped
            ' as character data, not embedded as child nodes.
            Dim results() As Object = Me.Invoke("SaveInventoryItem", New Object() {inventoryItem, productId})
            ' The service's reply string comes back unchanged, and any XML it contains is still
            ' plain text that the caller must parse.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveInventoryItem(ByVal inventoryItem As String, ByVal productId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This returns at once, and whether the save succeeded is known only when
            ' EndSaveInventoryItem returns without throwing.
            Return Me.BeginInvoke("SaveInventoryItem", New Object() {inventoryItem, productId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveInventoryItem(ByVal asyncResult As System.IAsyncResult) As String
            ' If the service faulted, EndInvoke throws here, so a save that failed on the server
            ' is never reported as a normal return value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The returned string is whatever the service wrote as its result, and this code does
            ' not read it as success or failure.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveInventoryItemAsync(ByVal inventoryItem As String, ByVal productId As Integer)
            ' Delegates to the three-argument overload with Nothing as state, so both overloads
            ' share one callback path.
            Me.SaveInventoryItemAsync(inventoryItem, productId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveInventoryItemAsync(ByVal inventoryItem As String, ByVal productId As Integer, ByVal userState As Object)
            ' The callback field is shared by every SaveInventoryItemAsync call on this instance,
            ' so concurrent saves all complete through the same handler and are told apart only by
            ' userState.
            If (Me.SaveInventoryItemOperationCompleted Is Nothing) Then
                Me.SaveInventoryItemOperationCompleted = AddressOf Me.OnSaveInventoryItemOperationCompleted
            End If
            ' InvokeAsync returns before the request finishes, and neither argument is checked
            ' here before it is sent.
            Me.InvokeAsync("SaveInventoryItem", New Object() {inventoryItem, productId}, Me.SaveInventoryItemOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once per started save, whether it succeeded, faulted or was cancelled.
        ''' </summary>
        Private Sub OnSaveInventoryItemOperationCompleted(ByVal arg As Object)
            ' With no subscriber, a failed save leaves no trace on this side.
            If (Not (Me.SaveInventoryItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A new SaveInventoryItemCompletedEventArgs is built for each completion and
                ' carries the result array and the error together.
                RaiseEvent SaveInventoryItemCompleted(Me, New SaveInventoryItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetInventoryItem", RequestElementName:="GetInventoryItem", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseElementName:="GetInventoryItemResponse", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         System.Web.Services.WebMethodAttribute(MessageName:="GetInventoryItem1"), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetInventoryItem(ByVal inventoryItemId As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetInventoryItemResult")> String
            ' The key passed here is the MessageName from the WebMethodAttribute, not this
            ' method's own name. The protocol looks the operation up by that key, so it must stay
            ' "GetInventoryItem1". On the wire the request and response keep the GetInventoryItem
            ' element names from the attribute, and the value is read from GetInventoryItemResult.
            Dim results() As Object = Me.Invoke("GetInventoryItem1", New Object() {inventoryItemId})
            ' The response is read through the GetInventoryItemResult element named on the return
            ' type, so results(0) holds that element's text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInventoryItem1(ByVal inventoryItemId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This uses the same "GetInventoryItem1" key as the blocking call, so the Begin and
            ' Async variants get the same element names and compression extension. Any other
            ' string here would not match a declared operation.
            Return Me.BeginInvoke("GetInventoryItem1", New Object() {inventoryItemId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInventoryItem1(ByVal asyncResult As System.IAsyncResult) As String
            ' The IAsyncResult must come from BeginGetInventoryItem1. The 1 suffix in these member
            ' names follows the MessageName, not the wire element names.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' This uses the same cast as the blocking call, so a nil result gives Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInventoryItem1Async(ByVal inventoryItemId As Integer)
            ' Uses the 1-suffixed name so it pairs with the GetInventoryItem1 operation key.
            Me.GetInventoryItem1Async(inventoryItemId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInventoryItem1Async(ByVal inventoryItemId As Integer, ByVal userState As Object)
            ' The GetInventoryItem1OperationCompleted field is separate from the GetInventory one,
            ' so completions of the two operations never cross.
            If (Me.GetInventoryItem1OperationCompleted Is Nothing) Then
                Me.GetInventoryItem1OperationCompleted = AddressOf Me.OnGetInventoryItem1OperationCompleted
            End If
            ' The key must be "GetInventoryItem1" here, as in the blocking call, because the
            ' method name GetInventoryItem would not match the declared MessageName.
            Me.InvokeAsync("GetInventoryItem1", New Object() {inventoryItemId}, Me.GetInventoryItem1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completions of calls started through GetInventoryItem1Async only.
        ''' </summary>
        Private Sub OnGetInventoryItem1OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInventoryItem1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event also carries the 1 suffix, so subscribers attach to
                ' GetInventoryItem1Completed.
                RaiseEvent GetInventoryItem1Completed(Me, New GetInventoryItem1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetProduct", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetProduct(ByVal productID As Integer) As String
            ' productID is the only argument, and zero or negative ids are passed on unchecked.
            Dim results() As Object = Me.Invoke("GetProduct", New Object() {productID})
            ' Returns the service's product string as is, or Nothing when the result element is
            ' absent or nil.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetProduct(ByVal productID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asyncState object comes back on the IAsyncResult as AsyncState and is never sent
            ' to the service.
            Return Me.BeginInvoke("GetProduct", New Object() {productID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetProduct(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the product request ends and rethrows any fault raised during it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetProductAsync(ByVal productID As Integer)
            ' Starts the call with no user state, and its completion still raises
            ' GetProductCompleted.
            Me.GetProductAsync(productID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetProductAsync(ByVal productID As Integer, ByVal userState As Object)
            ' Creates the GetProduct callback the first time any GetProductAsync call runs on this
            ' instance.
            If (Me.GetProductOperationCompleted Is Nothing) Then
                Me.GetProductOperationCompleted = AddressOf Me.OnGetProductOperationCompleted
            End If
            ' userState only goes into the completion args and is never serialized into the
            ' request.
            Me.InvokeAsync("GetProduct", New Object() {productID}, Me.GetProductOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs after each GetProductAsync call finishes, on the synchronization context captured
        ''' when that call started.
        ''' </summary>
        Private Sub OnGetProductOperationCompleted(ByVal arg As Object)
            ' Skips all work when no handler is attached.
            If (Not (Me.GetProductCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A faulted call still raises this event, so handlers must check Error before
                ' reading the result.
                RaiseEvent GetProductCompleted(Me, New GetProductCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetOrderFormInfo", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetOrderFormInfo(ByVal orderNumber As Integer) As String
            ' orderNumber is boxed into a one-element array that matches the single parameter of
            ' GetOrderFormInfo.
            Dim results() As Object = Me.Invoke("GetOrderFormInfo", New Object() {orderNumber})
            ' The order form comes back as a single string, and parsing it is left to the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOrderFormInfo(ByVal orderNumber As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This path does not raise the completed event, so the caller's callback and
            ' EndGetOrderFormInfo are the only way to get the result.
            Return Me.BeginInvoke("GetOrderFormInfo", New Object() {orderNumber}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOrderFormInfo(ByVal asyncResult As System.IAsyncResult) As String
            ' The asyncResult must come from BeginGetOrderFormInfo on this same instance.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOrderFormInfoAsync(ByVal orderNumber As Integer)
            ' Starts the request with no state, and both overloads end at the same handler.
            Me.GetOrderFormInfoAsync(orderNumber, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOrderFormInfoAsync(ByVal orderNumber As Integer, ByVal userState As Object)
            ' Checks the cached callback so that each Async call does not allocate a new delegate.
            If (Me.GetOrderFormInfoOperationCompleted Is Nothing) Then
                Me.GetOrderFormInfoOperationCompleted = AddressOf Me.OnGetOrderFormInfoOperationCompleted
            End If
            ' The request is started and this method returns at once, and the result arrives only
            ' through GetOrderFormInfoCompleted.
            Me.InvokeAsync("GetOrderFormInfo", New Object() {orderNumber}, Me.GetOrderFormInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion that InvokeAsync reports for GetOrderFormInfo.
        ''' </summary>
        Private Sub OnGetOrderFormInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOrderFormInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args get the full Results array, with the order form string at its
                ' index 0.
                RaiseEvent GetOrderFormInfoCompleted(Me, New GetOrderFormInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetInventoryInfo", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetInventoryInfo(ByVal subClass As String, ByVal subClassUse As String, ByVal subClassType As String) As String
            ' The three strings are sent in the order subClass, subClassUse, subClassType, and
            ' swapping any two still compiles but sends the wrong values.
            Dim results() As Object = Me.Invoke("GetInventoryInfo", New Object() {subClass, subClassUse, subClassType})
            ' The inventory information comes back as one string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInventoryInfo(ByVal subClass As String, ByVal subClassUse As String, ByVal subClassType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same operation key and argument order as the blocking call, so it shares
            ' the SOAP settings of GetInventoryInfo.
            Return Me.BeginInvoke("GetInventoryInfo", New Object() {subClass, subClassUse, subClassType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInventoryInfo(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault from the service is rethrown here, not at Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInventoryInfoAsync(ByVal subClass As String, ByVal subClassUse As String, ByVal subClassType As String)
            ' Forwards with Nothing as state, so completions from this overload carry no
            ' UserState.
            Me.GetInventoryInfoAsync(subClass, subClassUse, subClassType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInventoryInfoAsync(ByVal subClass As String, ByVal subClassUse As String, ByVal subClassType As String, ByVal userState As Object)
            ' Reuses the cached GetInventoryInfo callback after the first call.
            If (Me.GetInventoryInfoOperationCompleted Is Nothing) Then
                Me.GetInventoryInfoOperationCompleted = AddressOf Me.OnGetInventoryInfoOperationCompleted
            End If
            ' A Nothing string among the three arguments is sent as is, because no value is
            ' checked here.
            Me.InvokeAsync("GetInventoryInfo", New Object() {subClass, subClassUse, subClassType}, Me.GetInventoryInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per completed GetInventoryInfoAsync call.
        ''' </summary>
        Private Sub OnGetInventoryInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInventoryInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetInventoryInfoCompleted with the result, error, cancel flag and user
                ' state.
                RaiseEvent GetInventoryInfoCompleted(Me, New GetInventoryInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetBFInventoryInfo", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetBFInventoryInfo(ByVal subClass() As String, ByVal productIds() As String) As String
            ' subClass and productIds are sent as two separate arrays. Nothing here checks that
            ' they have the same length or line up entry by entry.
            Dim results() As Object = Me.Invoke("GetBFInventoryInfo", New Object() {subClass, productIds})
            ' Whatever the service returns for the two arrays comes back as a single string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBFInventoryInfo(ByVal subClass() As String, ByVal productIds() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same operation as GetBFInventoryInfo, with subClass first and productIds
            ' second.
            Return Me.BeginInvoke("GetBFInventoryInfo", New Object() {subClass, productIds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBFInventoryInfo(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the reply arrives and rethrows server faults.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBFInventoryInfoAsync(ByVal subClass() As String, ByVal productIds() As String)
            ' Calls started through this overload carry no user state, so they look alike in the
            ' completed event.
            Me.GetBFInventoryInfoAsync(subClass, productIds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBFInventoryInfoAsync(ByVal subClass() As String, ByVal productIds() As String, ByVal userState As Object)
            ' The callback is created on first use and kept for later GetBFInventoryInfoAsync
            ' calls.
            If (Me.GetBFInventoryInfoOperationCompleted Is Nothing) Then
                Me.GetBFInventoryInfoOperationCompleted = AddressOf Me.OnGetBFInventoryInfoOperationCompleted
            End If
            ' The argument order here, subClass then productIds, must match the blocking method's
            ' parameters.
            Me.InvokeAsync("GetBFInventoryInfo", New Object() {subClass, productIds}, Me.GetBFInventoryInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completions of GetBFInventoryInfoAsync calls.
        ''' </summary>
        Private Sub OnGetBFInventoryInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBFInventoryInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetBFInventoryInfoCompleted even on error or cancellation, with those
                ' flags set on the args.
                RaiseEvent GetBFInventoryInfoCompleted(Me, New GetBFInventoryInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/MarkItemReceived", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function MarkItemReceived(ByVal orderItemReceivedXml As String, ByVal orderItemXml As String, ByVal orderRequestStatus As String) As String
            ' The three strings map by position to orderItemReceivedXml, orderItemXml and
            ' orderRequestStatus. Because all three are String, swapping any two still compiles,
            ' so keeping the order is the only guard against mixing them up.
            Dim results() As Object = Me.Invoke("MarkItemReceived", New Object() {orderItemReceivedXml, orderItemXml, orderRequestStatus})
            ' The reply comes back as one string, and this code does not compare it with
            ' orderRequestStatus.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMarkItemReceived(ByVal orderItemReceivedXml As String, ByVal orderItemXml As String, ByVal orderRequestStatus As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The two XML strings and the status must be given in the same order as in
            ' MarkItemReceived.
            Return Me.BeginInvoke("MarkItemReceived", New Object() {orderItemReceivedXml, orderItemXml, orderRequestStatus}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMarkItemReceived(ByVal asyncResult As System.IAsyncResult) As String
            ' A receipt that the service rejected with a fault surfaces here as an exception.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MarkItemReceivedAsync(ByVal orderItemReceivedXml As String, ByVal orderItemXml As String, ByVal orderRequestStatus As String)
            ' Starts the receipt call with no user state.
            Me.MarkItemReceivedAsync(orderItemReceivedXml, orderItemXml, orderRequestStatus, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MarkItemReceivedAsync(ByVal orderItemReceivedXml As String, ByVal orderItemXml As String, ByVal orderRequestStatus As String, ByVal userState As Object)
            ' Uses the MarkItemReceived callback field, which is created on the first Async call
            ' and then kept.
            If (Me.MarkItemReceivedOperationCompleted Is Nothing) Then
                Me.MarkItemReceivedOperationCompleted = AddressOf Me.OnMarkItemReceivedOperationCompleted
            End If
            ' Returns before the receipt is recorded, and the outcome is known only in
            ' MarkItemReceivedCompleted.
            Me.InvokeAsync("MarkItemReceived", New Object() {orderItemReceivedXml, orderItemXml, orderRequestStatus}, Me.MarkItemReceivedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once for every finished MarkItemReceivedAsync request.
        ''' </summary>
        Private Sub OnMarkItemReceivedOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the outcome of the receipt is dropped, including any fault.
            If (Not (Me.MarkItemReceivedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Error and Cancelled through so subscribers can tell a rejected receipt
                ' from a successful one.
                RaiseEvent MarkItemReceivedCompleted(Me, New MarkItemReceivedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetPriorQuantityReceived", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetPriorQuantityReceived(ByVal orderRequestId As Integer, ByVal orderItemId As Integer) As String
            ' orderRequestId and orderItemId are both Integer and are matched by position only.
            ' Passing them in the wrong order compiles and sends the wrong ids.
            Dim results() As Object = Me.Invoke("GetPriorQuantityReceived", New Object() {orderRequestId, orderItemId})
            ' The prior quantity is returned as a string, not a number, so callers must convert it
            ' and allow for Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPriorQuantityReceived(ByVal orderRequestId As Integer, ByVal orderItemId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same positional order as the blocking call, with orderRequestId first and
            ' orderItemId second.
            Return Me.BeginInvoke("GetPriorQuantityReceived", New Object() {orderRequestId, orderItemId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPriorQuantityReceived(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the quantity request ends.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPriorQuantityReceivedAsync(ByVal orderRequestId As Integer, ByVal orderItemId As Integer)
            ' Starts the call with no user state.
            Me.GetPriorQuantityReceivedAsync(orderRequestId, orderItemId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPriorQuantityReceivedAsync(ByVal orderRequestId As Integer, ByVal orderItemId As Integer, ByVal userState As Object)
            ' The first Async call creates and caches the callback, and later calls reuse it.
            If (Me.GetPriorQuantityReceivedOperationCompleted Is Nothing) Then
                Me.GetPriorQuantityReceivedOperationCompleted = AddressOf Me.OnGetPriorQuantityReceivedOperationCompleted
            End If
            ' Both ids are boxed into the argument array, and InvokeAsync returns before the reply
            ' arrives.
            Me.InvokeAsync("GetPriorQuantityReceived", New Object() {orderRequestId, orderItemId}, Me.GetPriorQuantityReceivedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completions of GetPriorQuantityReceivedAsync.
        ''' </summary>
        Private Sub OnGetPriorQuantityReceivedOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPriorQuantityReceivedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args keep the raw Results array, with the quantity string at index 0.
                RaiseEvent GetPriorQuantityReceivedCompleted(Me, New GetPriorQuantityReceivedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetBFInventoryConsignedReportListItems", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetBFInventoryConsignedReportListItems(ByVal clinicArray() As String, ByVal productArray() As String, ByVal fromDate As Date, ByVal toDate As Date) As String
            ' fromDate and toDate are sent as xs:dateTime values, including their time of day.
            ' Nothing here checks their order or fills in a default range.
            Dim results() As Object = Me.Invoke("GetBFInventoryConsignedReportListItems", New Object() {clinicArray, productArray, fromDate, toDate})
            ' The report comes back as one string and is returned without any check.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBFInventoryConsignedReportListItems(ByVal clinicArray() As String, ByVal productArray() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Each Date is serialized with its Kind. A Local value carries the local offset and an
            ' Unspecified value carries none, so the same clock time can be read differently by
            ' the service.
            Return Me.BeginInvoke("GetBFInventoryConsignedReportListItems", New Object() {clinicArray, productArray, fromDate, toDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBFInventoryConsignedReportListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the report request finishes, and a server fault is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns Nothing when the report result element is absent or nil.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBFInventoryConsignedReportListItemsAsync(ByVal clinicArray() As String, ByVal productArray() As String, ByVal fromDate As Date, ByVal toDate As Date)
            ' This passes Nothing as user state, so this call cannot be matched to its caller
            ' through the completed event's UserState.
            Me.GetBFInventoryConsignedReportListItemsAsync(clinicArray, productArray, fromDate, toDate, Nothing)
        End Sub
        
    End Class
    
End Namespace
