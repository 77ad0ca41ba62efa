' Wraps remote SOAP operations on inventory, consignment, products and order forms so that callers
' can run each one in up to three styles: a blocking call, a Begin/End pair built on IAsyncResult,
' and an event-based Async call that reports through a Completed event. Every style passes the
' operation name and an object array of arguments, in parameter order, to the
' SoapHttpClientProtocol base. The base uses the attributes on the matching blocking method to
' build the wrapped literal request and to read the reply. Each event-based call caches its
' completion delegate in a field the first time it is used, and that delegate turns the base's
' InvokeCompletedEventArgs into a Completed event only when a handler is attached. A Begin call
' must be paired with its End on the same IAsyncResult to collect the result or the error.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace InventoryServices

    Partial Public Class InventoryServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' The SOAP action, the request and response namespaces, literal use and wrapped parameters
        ''' fix the message shape for ConsignBFInventory. The Begin and Async variants below pass
        ''' the same name string, so the base class finds this method and applies these attributes,
        ''' including CompressionSoapExtensionAttribute, to them as well.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/ConsignBFInventory", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Sub ConsignBFInventory(ByVal bfInventoryListItem As String, ByVal locationId As Integer, ByVal quantity As Integer)
            ' Arguments are positional: ConsignBFInventory("A", 7, 3) sends {"A", 7, 3}, which
            ' maps onto bfInventoryListItem, locationId and quantity in that order. The operation
            ' returns nothing, so the result array is dropped, and a SOAP fault or transport
            ' failure is thrown from here.
            MyBase.Invoke("ConsignBFInventory", New Object() {bfInventoryListItem, locationId, quantity})
        End Sub

        ''' <summary>
        ''' Returns at once without waiting for the reply. If a callback is given, it runs when the
        ''' request finishes, and asyncState travels inside the returned IAsyncResult for that
        ''' callback to read.
        ''' </summary>
        Public Function BeginConsignBFInventory(ByVal bfInventoryListItem As String, ByVal locationId As Integer, ByVal quantity As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array must match the blocking method's order, because the base maps it
            ' onto that method's parameters.
            Return MyBase.BeginInvoke("ConsignBFInventory", New Object() {bfInventoryListItem, locationId, quantity}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Takes the IAsyncResult from BeginConsignBFInventory, waits if the call is still running
        ''' and rethrows any failure of the request. It is worth calling even though no value comes
        ''' back.
        ''' </summary>
        Public Sub EndConsignBFInventory(ByVal asyncResult As System.IAsyncResult)
            MyBase.EndInvoke(asyncResult)
        End Sub

        ''' <summary>
        ''' Passes Nothing as userState, so a handler cannot use state to tell apart completions of
        ''' overlapping calls made through this overload.
        ''' </summary>
        Public Overloads Sub ConsignBFInventoryAsync(ByVal bfInventoryListItem As String, ByVal locationId As Integer, ByVal quantity As Integer)
            Me.ConsignBFInventoryAsync(bfInventoryListItem, locationId, quantity, Nothing)
        End Sub

        ''' <summary>
        ''' The userState object is handed back unchanged in the Completed event arguments, which
        ''' lets a handler match a completion to its request.
        ''' </summary>
        Public Overloads Sub ConsignBFInventoryAsync(ByVal bfInventoryListItem As String, ByVal locationId As Integer, ByVal quantity As Integer, ByVal userState As Object)
            ' The completion delegate is built on first use and kept in a field, so later calls
            ' reuse one instance instead of creating a new one each time.
            If (Me.ConsignBFInventoryOperationCompleted Is Nothing) Then
                Me.ConsignBFInventoryOperationCompleted = AddressOf Me.OnConsignBFInventoryOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context. The completion delegate,
            ' and so the Completed event, therefore runs on that context (for example a forms UI
            ' thread) rather than on a pool thread.
            Me.InvokeAsync("ConsignBFInventory", New Object() {bfInventoryListItem, locationId, quantity}, Me.ConsignBFInventoryOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Receives the base's completion notice for every event-based ConsignBFInventory call and
        ''' forwards it as the public event.
        ''' </summary>
        Private Sub OnConsignBFInventoryOperationCompleted(ByVal arg As Object)
            ' ConsignBFInventoryCompletedEvent is the backing delegate Visual Basic creates for
            ' the ConsignBFInventoryCompleted event. With no handler attached it is Nothing, and
            ' the completion, including any error, is dropped without a trace.
            If (Not (Me.ConsignBFInventoryCompletedEvent) Is Nothing) Then
                ' The base passes InvokeCompletedEventArgs here. Its Results array is ignored
                ' because this operation has no return value.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Failures are not thrown on this path; a handler must check Error and Cancelled
                ' itself.
                RaiseEvent ConsignBFInventoryCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends five values in this order: returned-item string, inventory id, tracking flag, item
        ''' id and item status. The single result element of the reply comes back as a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/ReturnToManufacturer", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function ReturnToManufacturer(ByVal inventoryReturnedItem As String, ByVal inventoryId As Integer, ByVal isTracked As Boolean, ByVal inventoryItemId As Integer, ByVal inventoryItemStatus As String) As String
            ' With wrapped parameters, the return value is the first entry of the array Invoke
            ' gives back.
            Dim results() As Object = Me.Invoke("ReturnToManufacturer", New Object() {inventoryReturnedItem, inventoryId, isTracked, inventoryItemId, inventoryItemStatus})
            ' If the reply carries no value, CType of Nothing yields Nothing rather than an empty
            ' string, so callers should allow for a null result.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Sends the same five values in the same order as ReturnToManufacturer. The string result
        ''' is only reachable through EndReturnToManufacturer.
        ''' </summary>
        Public Function BeginReturnToManufacturer(ByVal inventoryReturnedItem As String, ByVal inventoryId As Integer, ByVal isTracked As Boolean, ByVal inventoryItemId As Integer, ByVal inventoryItemStatus As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return MyBase.BeginInvoke("ReturnToManufacturer", New Object() {inventoryReturnedItem, inventoryId, isTracked, inventoryItemId, inventoryItemStatus}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Reads index 0 of the array from EndInvoke, the same as the blocking form, and rethrows
        ''' any failure of the request instead of returning.
        ''' </summary>
        Public Function EndReturnToManufacturer(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = MyBase.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Delegates to the overload below with no user state; the delegate caching happens there.
        ''' </summary>
        Public Overloads Sub ReturnToManufacturerAsync(ByVal inventoryReturnedItem As String, ByVal inventoryId As Integer, ByVal isTracked As Boolean, ByVal inventoryItemId As Integer, ByVal inventoryItemStatus As String)
            Me.ReturnToManufacturerAsync(inventoryReturnedItem, inventoryId, isTracked, inventoryItemId, inventoryItemStatus, Nothing)
        End Sub

        ''' <summary>
        ''' When several returns to the manufacturer are in flight at once, a distinct userState per
        ''' call is the only way a handler can tell which item a completion belongs to.
        ''' </summary>
        Public Overloads Sub ReturnToManufacturerAsync(ByVal inventoryReturnedItem As String, ByVal inventoryId As Integer, ByVal isTracked As Boolean, ByVal inventoryItemId As Integer, ByVal inventoryItemStatus As String, ByVal userState As Object)
            If (Me.ReturnToManufacturerOperationCompleted Is Nothing) Then
                Me.ReturnToManufacturerOperationCompleted = AddressOf Me.OnReturnToManufacturerOperationCompleted
            End If
            ' The shared cached delegate serves every call, because each call's state comes back
            ' in the event arguments rather than in the delegate.
            Me.InvokeAsync("ReturnToManufacturer", New Object() {inventoryReturnedItem, inventoryId, isTracked, inventoryItemId, inventoryItemStatus}, Me.ReturnToManufacturerOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs once per finished event-based ReturnToManufacturer request.
        ''' </summary>
        Private Sub OnReturnToManufacturerOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReturnToManufacturerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Unlike the operations that return nothing, this passes the whole Results array
                ' to ReturnToManufacturerCompletedEventArgs, which is where a handler gets the
                ' returned string.
                RaiseEvent ReturnToManufacturerCompleted(Me, New ReturnToManufacturerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends an order request id, a received date and a funding flag, and expects no value
        ''' back. The date goes through the XML serializer, so how it is written depends on its
        ''' Kind.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/MarkFullItemReceived", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Sub MarkFullItemReceived(ByVal orderRequestId As Integer, ByVal dateReceived As Date, ByVal useFoodFunds As Boolean)
            ' Returning normally is the only sign of success, because the reply carries nothing in
            ' the result array.
            MyBase.Invoke("MarkFullItemReceived", New Object() {orderRequestId, dateReceived, useFoodFunds})
        End Sub

        ''' <summary>
        ''' The three values are packed in the same order as the blocking call: order request id,
        ''' date, flag.
        ''' </summary>
        Public Function BeginMarkFullItemReceived(ByVal orderRequestId As Integer, ByVal dateReceived As Date, ByVal useFoodFunds As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return MyBase.BeginInvoke("MarkFullItemReceived", New Object() {orderRequestId, dateReceived, useFoodFunds}, callback, asyncState)
        End Function

        ''' <summary>
        ''' This is the only place an error from a BeginMarkFullItemReceived call is seen; if it is
        ''' skipped, the failure is lost.
        ''' </summary>
        Public Sub EndMarkFullItemReceived(ByVal asyncResult As System.IAsyncResult)
            MyBase.EndInvoke(asyncResult)
        End Sub

        ''' <summary>
        ''' Passes Nothing as the state and forwards the three values unchanged.
        ''' </summary>
        Public Overloads Sub MarkFullItemReceivedAsync(ByVal orderRequestId As Integer, ByVal dateReceived As Date, ByVal useFoodFunds As Boolean)
            Me.MarkFullItemReceivedAsync(orderRequestId, dateReceived, useFoodFunds, Nothing)
        End Sub

        ''' <summary>
        ''' The dateReceived value is boxed into the argument array as a Date and is not converted
        ''' to text here.
        ''' </summary>
        Public Overloads Sub MarkFullItemReceivedAsync(ByVal orderRequestId As Integer, ByVal dateReceived As Date, ByVal useFoodFunds As Boolean, ByVal userState As Object)
            If (Me.MarkFullItemReceivedOperationCompleted Is Nothing) Then
                Me.MarkFullItemReceivedOperationCompleted = AddressOf Me.OnMarkFullItemReceivedOperationCompleted
            End If
            ' Hands the cached delegate to the base, which calls it exactly once when this request
            ' completes, fails or is cancelled.
            Me.InvokeAsync("MarkFullItemReceived", New Object() {orderRequestId, dateReceived, useFoodFunds}, Me.MarkFullItemReceivedOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Forwards the completion notice as MarkFullItemReceivedCompleted when at least one
        ''' handler is attached.
        ''' </summary>
        Private Sub OnMarkFullItemReceivedOperationCompleted(ByVal arg As Object)
            If (Not (Me.MarkFullItemReceivedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only error, cancellation and user state are reported, since the operation has no
                ' result to carry.
                RaiseEvent MarkFullItemReceivedCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes an array of site id strings, two classification strings and a date range, and
        ''' returns one string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetBPInventoryReportListItems", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetBPInventoryReportListItems(ByVal serviceSiteIds() As String, ByVal subClassUse As String, ByVal subClassType As String, ByVal fromDate As Date, ByVal toDate As Date) As String
            ' For serviceSiteIds {"1","2"}, the argument array becomes {siteArray, subClassUse,
            ' subClassType, fromDate, toDate}: the site array stays a single element and is not
            ' spread into separate arguments.
            Dim results() As Object = Me.Invoke("GetBPInventoryReportListItems", New Object() {serviceSiteIds, subClassUse, subClassType, fromDate, toDate})
            ' Index 0 holds the report text; the other parameters are input only, so nothing else
            ' is expected in the array.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Builds the same five-element array as the blocking call, keeping the site array as one
        ''' element.
        ''' </summary>
        Public Function BeginGetBPInventoryReportListItems(ByVal serviceSiteIds() As String, ByVal subClassUse As String, ByVal subClassType As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return MyBase.BeginInvoke("GetBPInventoryReportListItems", New Object() {serviceSiteIds, subClassUse, subClassType, fromDate, toDate}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Waits for and returns the report string started by BeginGetBPInventoryReportListItems,
        ''' or rethrows its failure.
        ''' </summary>
        Public Function EndGetBPInventoryReportListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = MyBase.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The site array is passed by reference to the overload below and then to the base.
        ''' Changing its contents before the request is serialized could change what is sent.
        ''' </summary>
        Public Overloads Sub GetBPInventoryReportListItemsAsync(ByVal serviceSiteIds() As String, ByVal subClassUse As String, ByVal subClassType As String, ByVal fromDate As Date, ByVal toDate As Date)
            Me.GetBPInventoryReportListItemsAsync(serviceSiteIds, subClassUse, subClassType, fromDate, toDate, Nothing)
        End Sub

        ''' <summary>
        ''' Passing distinct userState values lets a handler separate overlapping report requests.
        ''' </summary>
        Public Overloads Sub GetBPInventoryReportListItemsAsync(ByVal serviceSiteIds() As String, ByVal subClassUse As String, ByVal subClassType As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            If (Me.GetBPInventoryReportListItemsOperationCompleted Is Nothing) Then
                Me.GetBPInventoryReportListItemsOperationCompleted = AddressOf Me.OnGetBPInventoryReportListItemsOperationCompleted
            End If
            ' The date range is sent as given; no check here that fromDate precedes toDate.
            Me.InvokeAsync("GetBPInventoryReportListItems", New Object() {serviceSiteIds, subClassUse, subClassType, fromDate, toDate}, Me.GetBPInventoryReportListItemsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Converts the base's completion notice into the report's Completed event.
        ''' </summary>
        Private Sub OnGetBPInventoryReportListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBPInventoryReportListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array travels into GetBPInventoryReportListItemsCompletedEventArgs,
                ' from which a handler reads the report string.
                RaiseEvent GetBPInventoryReportListItemsCompleted(Me, New GetBPInventoryReportListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' A single inventory id goes out, and the reply is one string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetInventory", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetInventory(ByVal inventoryId As Integer) As String
            ' A single id is still wrapped in an array, for example {42} for inventory 42.
            Dim results() As Object = Me.Invoke("GetInventory", New Object() {inventoryId})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the lookup of one inventory record without waiting; the record text comes from
        ''' EndGetInventory.
        ''' </summary>
        Public Function BeginGetInventory(ByVal inventoryId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return MyBase.BeginInvoke("GetInventory", New Object() {inventoryId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Takes the result from index 0 after the request ends, so a failed call throws here
        ''' rather than returning Nothing.
        ''' </summary>
        Public Function EndGetInventory(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = MyBase.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the lookup with no user state attached.
        ''' </summary>
        Public Overloads Sub GetInventoryAsync(ByVal inventoryId As Integer)
            Me.GetInventoryAsync(inventoryId, Nothing)
        End Sub

        ''' <summary>
        ''' Sets up the cached completion delegate on first use, then starts the lookup.
        ''' </summary>
        Public Overloads Sub GetInventoryAsync(ByVal inventoryId As Integer, ByVal userState As Object)
            If (Me.GetInventoryOperationCompleted Is Nothing) Then
                Me.GetInventoryOperationCompleted = AddressOf Me.OnGetInventoryOperationCompleted
            End If
            ' The lookup runs in the background; the inventory string arrives only through
            ' GetInventoryCompleted.
            Me.InvokeAsync("GetInventory", New Object() {inventoryId}, Me.GetInventoryOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Skips raising the event when no handler is attached, so an unobserved lookup finishes
        ''' silently.
        ''' </summary>
        Private Sub OnGetInventoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInventoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the Results array on so the handler can read the inventory string from
                ' GetInventoryCompletedEventArgs.
                RaiseEvent GetInventoryCompleted(Me, New GetInventoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends an item string together with a product id, and returns a string reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/SaveInventoryItem", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveInventoryItem(ByVal inventoryItem As String, ByVal productId As Integer) As String
            ' The order inventoryItem, productId must match the blocking signature; swapping them
            ' would fail on conversion rather than silently.
            Dim results() As Object = Me.Invoke("SaveInventoryItem", New Object() {inventoryItem, productId})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Packs the same two values as the blocking save and leaves the reply to
        ''' EndSaveInventoryItem.
        ''' </summary>
        Public Function BeginSaveInventoryItem(ByVal inventoryItem As String, ByVal productId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return MyBase.BeginInvoke("SaveInventoryItem", New Object() {inventoryItem, productId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the reply string of a save started with BeginSaveInventoryItem, or rethrows its
        ''' failure.
        ''' </summary>
        Public Function EndSaveInventoryItem(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = MyBase.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards the item and product id with no user state.
        ''' </summary>
        Public Overloads Sub SaveInventoryItemAsync(ByVal inventoryItem As String, ByVal productId As Integer)
            Me.SaveInventoryItemAsync(inventoryItem, productId, Nothing)
        End Sub

        ''' <summary>
        ''' Because the save changes data, a caller that needs to know it succeeded should attach a
        ''' SaveInventoryItemCompleted handler and check Error.
        ''' </summary>
        Public Overloads Sub SaveInventoryItemAsync(ByVal inventoryItem As String, ByVal productId As Integer, ByVal userState As Object)
            If (Me.SaveInventoryItemOperationCompleted Is Nothing) Then
                Me.SaveInventoryItemOperationCompleted = AddressOf Me.OnSaveInventoryItemOperationCompleted
            End If
            ' The cached delegate is reused across saves, so per-save context must travel in
            ' userState.
            Me.InvokeAsync("SaveInventoryItem", New Object() {inventoryItem, productId}, Me.SaveInventoryItemOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises SaveInventoryItemCompleted only when a handler exists; otherwise a failed save
        ''' goes unreported.
        ''' </summary>
        Private Sub OnSaveInventoryItemOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveInventoryItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Carries the reply string to the handler inside
                ' SaveInventoryItemCompletedEventArgs.
                RaiseEvent SaveInventoryItemCompleted(Me, New SaveInventoryItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' MessageName GetInventoryItem1 gives this method its own local operation name.
        ''' RequestElementName and ResponseElementName keep the wire elements named GetInventoryItem
        ''' and GetInventoryItemResponse, and the return value is read from GetInventoryItemResult.
        ''' </summary>
        <System.Web.Services.WebMethodAttribute(MessageName:="GetInventoryItem1"), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetInventoryItem", RequestElementName:="GetInventoryItem", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseElementName:="GetInventoryItemResponse", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetInventoryItem(ByVal inventoryItemId As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetInventoryItemResult")> String
            ' The name passed to Invoke is the MessageName, GetInventoryItem1, because the base
            ' looks operations up by that name. For the same reason the Begin, End and Async
            ' members below carry the 1 suffix.
            Dim results() As Object = Me.Invoke("GetInventoryItem1", New Object() {inventoryItemId})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Uses GetInventoryItem1 as the name, which resolves to the attributes of GetInventoryItem
        ''' above.
        ''' </summary>
        Public Function BeginGetInventoryItem1(ByVal inventoryItemId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return MyBase.BeginInvoke("GetInventoryItem1", New Object() {inventoryItemId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the item string from the call begun by BeginGetInventoryItem1.
        ''' </summary>
        Public Function EndGetInventoryItem1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = MyBase.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Takes the same item id as GetInventoryItem but is named with the suffix to match the
        ''' message name.
        ''' </summary>
        Public Overloads Sub GetInventoryItem1Async(ByVal inventoryItemId As Integer)
            Me.GetInventoryItem1Async(inventoryItemId, Nothing)
        End Sub

        ''' <summary>
        ''' The cached delegate and the event both use the suffixed name, matching the operation
        ''' name passed to InvokeAsync.
        ''' </summary>
        Public Overloads Sub GetInventoryItem1Async(ByVal inventoryItemId As Integer, ByVal userState As Object)
            If (Me.GetInventoryItem1OperationCompleted Is Nothing) Then
                Me.GetInventoryItem1OperationCompleted = AddressOf Me.OnGetInventoryItem1OperationCompleted
            End If
            ' On the wire the request element is still GetInventoryItem, even though
            ' GetInventoryItem1 is the name given here.
            Me.InvokeAsync("GetInventoryItem1", New Object() {inventoryItemId}, Me.GetInventoryItem1OperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Forwards the completion as GetInventoryItem1Completed when a handler is attached.
        ''' </summary>
        Private Sub OnGetInventoryItem1OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInventoryItem1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array carries the item string into
                ' GetInventoryItem1CompletedEventArgs.
                RaiseEvent GetInventoryItem1Completed(Me, New GetInventoryItem1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Looks up one product by integer id and returns its data as a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetProduct", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetProduct(ByVal productID As Integer) As String
            ' The id is sent as the sole element of the argument array.
            Dim results() As Object = Me.Invoke("GetProduct", New Object() {productID})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the product lookup without blocking; the product string is collected by
        ''' EndGetProduct.
        ''' </summary>
        Public Function BeginGetProduct(ByVal productID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return MyBase.BeginInvoke("GetProduct", New Object() {productID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Reads index 0 of the finished call's results, or rethrows the request's failure.
        ''' </summary>
        Public Function EndGetProduct(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = MyBase.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the lookup without any user state.
        ''' </summary>
        Public Overloads Sub GetProductAsync(ByVal productID As Integer)
            Me.GetProductAsync(productID, Nothing)
        End Sub

        ''' <summary>
        ''' Lazily creates the shared completion delegate before starting the lookup.
        ''' </summary>
        Public Overloads Sub GetProductAsync(ByVal productID As Integer, ByVal userState As Object)
            If (Me.GetProductOperationCompleted Is Nothing) Then
                Me.GetProductOperationCompleted = AddressOf Me.OnGetProductOperationCompleted
            End If
            ' The product string is delivered only through GetProductCompleted, on the caller's
            ' captured context.
            Me.InvokeAsync("GetProduct", New Object() {productID}, Me.GetProductOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Drops the completion when nothing is subscribed to GetProductCompleted.
        ''' </summary>
        Private Sub OnGetProductOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProductCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the Results array so the handler can read the product string.
                RaiseEvent GetProductCompleted(Me, New GetProductCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Fetches order form information for an integer order number as one string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetOrderFormInfo", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetOrderFormInfo(ByVal orderNumber As Integer) As String
            ' For order 1001, the argument array is {1001}; the reply text is taken from the first
            ' result.
            Dim results() As Object = Me.Invoke("GetOrderFormInfo", New Object() {orderNumber})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts fetching the order form without waiting.
        ''' </summary>
        Public Function BeginGetOrderFormInfo(ByVal orderNumber As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return MyBase.BeginInvoke("GetOrderFormInfo", New Object() {orderNumber}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Collects the order form string, or rethrows the error of the call.
        ''' </summary>
        Public Function EndGetOrderFormInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = MyBase.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Passes no state, so overlapping order form requests cannot be told apart in the handler.
        ''' </summary>
        Public Overloads Sub GetOrderFormInfoAsync(ByVal orderNumber As Integer)
            Me.GetOrderFormInfoAsync(orderNumber, Nothing)
        End Sub

        ''' <summary>
        ''' Reuses the cached delegate after the first call.
        ''' </summary>
        Public Overloads Sub GetOrderFormInfoAsync(ByVal orderNumber As Integer, ByVal userState As Object)
            If (Me.GetOrderFormInfoOperationCompleted Is Nothing) Then
                Me.GetOrderFormInfoOperationCompleted = AddressOf Me.OnGetOrderFormInfoOperationCompleted
            End If
            ' The order number is the only argument; the base sends it in the wrapped request.
            Me.InvokeAsync("GetOrderFormInfo", New Object() {orderNumber}, Me.GetOrderFormInfoOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises GetOrderFormInfoCompleted only when it has at least one handler.
        ''' </summary>
        Private Sub OnGetOrderFormInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOrderFormInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the Results array to the event arguments, where the order form string is
                ' exposed.
                RaiseEvent GetOrderFormInfoCompleted(Me, New GetOrderFormInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends three strings in the order subClass, subClassUse, subClassType. Swapping two of
        ''' them still compiles and serializes without complaint, since all three are strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetInventoryInfo", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetInventoryInfo(ByVal subClass As String, ByVal subClassUse As String, ByVal subClassType As String) As String
            ' The three strings are packed positionally; the reply is read from results(0).
            Dim results() As Object = Me.Invoke("GetInventoryInfo", New Object() {subClass, subClassUse, subClassType})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Builds the same three-string array as the blocking call before starting the request.
        ''' </summary>
        Public Function BeginGetInventoryInfo(ByVal subClass As String, ByVal subClassUse As String, ByVal subClassType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return MyBase.BeginInvoke("GetInventoryInfo", New Object() {subClass, subClassUse, subClassType}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Waits for the inventory info string and rethrows any failure of the request.
        ''' </summary>
        Public Function EndGetInventoryInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = MyBase.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards the three strings with a Nothing user state.
        ''' </summary>
        Public Overloads Sub GetInventoryInfoAsync(ByVal subClass As String, ByVal subClassUse As String, ByVal subClassType As String)
            Me.GetInventoryInfoAsync(subClass, subClassUse, subClassType, Nothing)
        End Sub

        ''' <summary>
        ''' Sets up the cached completion delegate on first use, then starts the request.
        ''' </summary>
        Public Overloads Sub GetInventoryInfoAsync(ByVal subClass As String, ByVal subClassUse As String, ByVal subClassType As String, ByVal userState As Object)
            If (Me.GetInventoryInfoOperationCompleted Is Nothing) Then
                Me.GetInventoryInfoOperationCompleted = AddressOf Me.OnGetInventoryInfoOperationCompleted
            End If
            ' The reply reaches the caller only through the GetInventoryInfoCompleted event.
            Me.InvokeAsync("GetInventoryInfo", New Object() {subClass, subClassUse, subClassType}, Me.GetInventoryInfoOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Without a handler, both the result and any error of this request are discarded.
        ''' </summary>
        Private Sub OnGetInventoryInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInventoryInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the Results array along so the handler can read the info string.
                RaiseEvent GetInventoryInfoCompleted(Me, New GetInventoryInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Offered only as a blocking call, with no Begin/End or event-based form beside it. Both
        ''' parameters are string arrays, and each travels as one parameter element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetBFInventoryInfo", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetBFInventoryInfo(ByVal subClass() As String, ByVal productIds() As String) As String
            ' The two arrays become the two entries of the argument array, for example
            ' {subClassArray, productIdArray}. The reply string is taken from the first result.
            Dim results() As Object = Me.Invoke("GetBFInventoryInfo", New Object() {subClass, productIds})
            Return CType(results(0), String)
        End Function

    End Class

End Namespace
