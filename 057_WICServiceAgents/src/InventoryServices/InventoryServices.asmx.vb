' Client-side proxy for an inventory SOAP web service, where each remote operation is offered
' three ways: a blocking call, a Begin/End pair, and an event-based Async overload pair. Every
' path passes the operation's message name and an object array of arguments, in parameter order,
' to the inherited Invoke, BeginInvoke/EndInvoke or InvokeAsync, and returns element 0 of the
' results array cast to String. On the Async path, a completion delegate is created the first time
' each operation is used and kept in a per-operation field. That delegate turns the base class's
' InvokeCompletedEventArgs into an operation-specific args object and raises the matching
' Completed event only when a handler is attached. Calls made on one proxy instance share these
' cached delegates and events.
Imports Wic.Inventory

Namespace InventoryServices
Partial Public Class InventoryServices
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    ''' <summary>
    ''' Completion callback for the GetProducts asynchronous call. GetProductsCompletedEvent is the
    ''' backing delegate VB generates for the GetProductsCompleted event, so a Nothing value means
    ''' no handler is attached and the outcome is dropped silently.
    ''' </summary>
    Private Sub OnGetProductsOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetProductsCompletedEvent) Is Nothing) Then
            ' arg is typed Object because the base class delivers it through a general-purpose
            ' callback; what it passes here is InvokeCompletedEventArgs, so the cast holds.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Error and Cancelled are handed to the handler rather than thrown, so a handler must
            ' inspect them before it relies on the result.
            RaiseEvent GetProductsCompleted(Me, New GetProductsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' The SoapAction URI and the request and response namespaces must match the service's contract
    ''' exactly or the server will not route the call. Literal use with Wrapped style means
    ''' locationId travels as a child element of a wrapper element named after the operation, and
    ''' the return value is read from the matching Response wrapper.
    ''' </summary>
    <CompressionSoapExtensionAttribute()> _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetProductsAtClinic",
        RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices",
        Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetProductsAtClinic(ByVal locationId As String) As String
        ' Blocks until the response arrives, and a SOAP fault or transport failure surfaces here
        ' as an exception. The name passed to Invoke must equal the method's message name, which
        ' defaults to the .NET method name, because the base class uses it to find this method's
        ' serialization metadata.
        Dim results() As Object = Me.Invoke("GetProductsAtClinic", New Object() {locationId})
        ' results holds the return value first, followed by any out or ByRef values; this
        ' operation has none, so only element 0 is read.
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Starts the call without blocking. The IAsyncResult returned here, or the one handed to
    ''' callback, must later be passed to EndGetProductsAtClinic to collect the result.
    ''' </summary>
    Public Function BeginGetProductsAtClinic(ByVal locationId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetProductsAtClinic", New Object() {locationId}, callback, asyncState)
    End Function

    Public Function EndGetProductsAtClinic(ByVal asyncResult As System.IAsyncResult) As String
        ' EndInvoke waits if the call is still in flight and rethrows any error that occurred
        ' during it, so failures appear here rather than in BeginGetProductsAtClinic.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Shorthand that passes Nothing as userState. The completed event's UserState is then Nothing,
    ''' so a handler cannot tell this call apart from others started the same way.
    ''' </summary>
    Public Overloads Sub GetProductsAtClinicAsync(ByVal locationId As String)
        Me.GetProductsAtClinicAsync(locationId, Nothing)
    End Sub

    Public Overloads Sub GetProductsAtClinicAsync(ByVal locationId As String, ByVal userState As Object)
        ' The completion delegate is created on first use only and then reused by every later call
        ' through this proxy instance.
        If (Me.GetProductsAtClinicOperationCompleted Is Nothing) Then
            Me.GetProductsAtClinicOperationCompleted = AddressOf Me.OnGetProductsAtClinicOperationCompleted
        End If
        ' Returns at once. When the call finishes, the base class runs the cached delegate on the
        ' synchronization context that was current when InvokeAsync was called, for example a UI
        ' thread. userState comes back in the event args.
        Me.InvokeAsync("GetProductsAtClinic", New Object() {locationId}, Me.GetProductsAtClinicOperationCompleted, userState)
    End Sub

    Private Sub OnGetProductsAtClinicOperationCompleted(ByVal arg As Object)
        ' Same guard as the other completion callbacks: the typed args are built only when a
        ' handler is attached.
        If (Not (Me.GetProductsAtClinicCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetProductsAtClinicCompleted(Me, New GetProductsAtClinicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Same literal, wrapped contract as the other operations. The single Integer argument is
    ''' written as an xs:int element named productId.
    ''' </summary>
    <CompressionSoapExtensionAttribute()> _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetInventoryForProduct",
        RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices",
        Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetInventoryForProduct(ByVal productId As Integer) As String
        ' productId is boxed into the argument array, and its position must match the method's
        ' parameter list because Invoke maps values to parameters by position.
        Dim results() As Object = Me.Invoke("GetInventoryForProduct", New Object() {productId})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Begin half of the pair. The result must be collected with EndGetInventoryForProduct, not
    ''' another operation's End method, because each End casts to this operation's result shape.
    ''' </summary>
    Public Function BeginGetInventoryForProduct(ByVal productId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetInventoryForProduct", New Object() {productId}, callback, asyncState)
    End Function

    Public Function EndGetInventoryForProduct(ByVal asyncResult As System.IAsyncResult) As String
        ' Rethrows any failure from the call and blocks until the call completes if it has not
        ' done so yet.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub GetInventoryForProductAsync(ByVal productId As Integer)
        Me.GetInventoryForProductAsync(productId, Nothing)
    End Sub

    Public Overloads Sub GetInventoryForProductAsync(ByVal productId As Integer, ByVal userState As Object)
        ' The delegate is created once per instance, so this check only succeeds on the first
        ' asynchronous GetInventoryForProduct call.
        If (Me.GetInventoryForProductOperationCompleted Is Nothing) Then
            Me.GetInventoryForProductOperationCompleted = AddressOf Me.OnGetInventoryForProductOperationCompleted
        End If
        ' The argument array must keep the same order as in the blocking overload so the server
        ' receives productId in the right element.
        Me.InvokeAsync("GetInventoryForProduct", New Object() {productId}, Me.GetInventoryForProductOperationCompleted, userState)
    End Sub

    Private Sub OnGetInventoryForProductOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetInventoryForProductCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the raw Results array in GetInventoryForProductCompletedEventArgs. Error and
            ' Cancelled are copied along, so a failed call still raises the event, with Error set.
            RaiseEvent GetInventoryForProductCompleted(Me, New GetInventoryForProductCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' RequestElementName and ResponseElementName override the default wire names. A call to
    ''' GetInventoryItem sends a GetInventoryItemWithSerialNo element holding inventoryId and
    ''' serialNumber children and expects a GetInventoryItemWithSerialNoResponse back. The
    ''' XmlElementAttribute on the return type names the result element
    ''' GetInventoryItemWithSerialNoResult.
    ''' </summary>
    <CompressionSoapExtensionAttribute()> _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetInventoryItemWithSerialNo",
        RequestElementName:="GetInventoryItemWithSerialNo", RequestNamespace:="http://localhost/Wic.Services/InventoryServices",
        ResponseElementName:="GetInventoryItemWithSerialNoResponse", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices",
        Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetInventoryItem(ByVal inventoryId As Integer, ByVal serialNumber As String) As <System.Xml.Serialization.XmlElementAttribute("GetInventoryItemWithSerialNoResult")> String
        ' Invoke is keyed by the .NET message name "GetInventoryItem", not by the wire element
        ' name. The renamed elements are applied from the attribute metadata the base class finds
        ' under this key.
        Dim results() As Object = Me.Invoke("GetInventoryItem", New Object() {inventoryId, serialNumber})
        Return CType(results(0), String)
    End Function

    Public Function BeginGetInventoryItem(ByVal inventoryId As Integer, ByVal serialNumber As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same two-argument order as the blocking call: inventoryId, then serialNumber.
        Return Me.BeginInvoke("GetInventoryItem", New Object() {inventoryId, serialNumber}, callback, asyncState)
    End Function

    Public Function EndGetInventoryItem(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub GetInventoryItemAsync(ByVal inventoryId As Integer, ByVal serialNumber As String)
        Me.GetInventoryItemAsync(inventoryId, serialNumber, Nothing)
    End Sub

    ''' <summary>
    ''' The userState overload is the one that does the work; the shorter overload forwards to it
    ''' with Nothing.
    ''' </summary>
    Public Overloads Sub GetInventoryItemAsync(ByVal inventoryId As Integer, ByVal serialNumber As String, ByVal userState As Object)
        If (Me.GetInventoryItemOperationCompleted Is Nothing) Then
            Me.GetInventoryItemOperationCompleted = AddressOf Me.OnGetInventoryItemOperationCompleted
        End If
        ' Starts the call and returns at once. OnGetInventoryItemOperationCompleted runs when the
        ' response or an error arrives.
        Me.InvokeAsync("GetInventoryItem", New Object() {inventoryId, serialNumber}, Me.GetInventoryItemOperationCompleted, userState)
    End Sub

    Private Sub OnGetInventoryItemOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetInventoryItemCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetInventoryItemCompleted(Me, New GetInventoryItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Five parameters go out as elements in declaration order. The Date values are serialized as
    ''' xs:dateTime, and the IssuanceTypeEnum value is written by member name rather than by its
    ''' numeric value.
    ''' </summary>
    <CompressionSoapExtensionAttribute()> _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetIssuanceHistory",
        RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices",
        Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetIssuanceHistory(ByVal startDate As Date, ByVal endDate As Date, ByVal productTypes As String, ByVal mode As Wic.Inventory.IssuanceTypeEnum, ByVal stateWicId As String) As String
        ' The array order startDate, endDate, productTypes, mode, stateWicId must mirror the
        ' parameter list. Swapping the two dates would send them under each other's element names.
        Dim results() As Object = Me.Invoke("GetIssuanceHistory", New Object() {startDate, endDate, productTypes, mode, stateWicId})
        Return CType(results(0), String)
    End Function

    Public Function BeginGetIssuanceHistory(ByVal startDate As Date, ByVal endDate As Date, ByVal productTypes As String, ByVal mode As Wic.Inventory.IssuanceTypeEnum, ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form of the same call. The five arguments are packed exactly as in the synchronous
        ' method, followed by callback and state.
        Return Me.BeginInvoke("GetIssuanceHistory", New Object() {startDate, endDate, productTypes, mode, stateWicId}, callback, asyncState)
    End Function

    Public Function EndGetIssuanceHistory(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub GetIssuanceHistoryAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal productTypes As String, ByVal mode As Wic.Inventory.IssuanceTypeEnum, ByVal stateWicId As String)
        Me.GetIssuanceHistoryAsync(startDate, endDate, productTypes, mode, stateWicId, Nothing)
    End Sub

    Public Overloads Sub GetIssuanceHistoryAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal productTypes As String, ByVal mode As Wic.Inventory.IssuanceTypeEnum, ByVal stateWicId As String, ByVal userState As Object)
        ' Lazily creates and caches the completion delegate so the GetIssuanceHistoryCompleted
        ' event is wired the same way on every call.
        If (Me.GetIssuanceHistoryOperationCompleted Is Nothing) Then
            Me.GetIssuanceHistoryOperationCompleted = AddressOf Me.OnGetIssuanceHistoryOperationCompleted
        End If
        ' The six-argument overload forwards here, so every asynchronous issuance-history request
        ' passes through this InvokeAsync.
        Me.InvokeAsync("GetIssuanceHistory", New Object() {startDate, endDate, productTypes, mode, stateWicId}, Me.GetIssuanceHistoryOperationCompleted, userState)
    End Sub

    Private Sub OnGetIssuanceHistoryOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetIssuanceHistoryCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetIssuanceHistoryCompleted(Me, New GetIssuanceHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Here the SOAP method attribute comes before the compression attribute. Attribute order has
    ''' no effect on behaviour; the SOAP contract values follow the same pattern as the other
    ''' operations.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/SaveSignature",
        RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices",
        Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    <CompressionSoapExtensionAttribute()> _
    Public Function SaveSignature(ByVal inventoryIssuedEsignXml As String) As String
        ' The XML text is sent as a string element, so the serializer escapes its markup and it
        ' travels as text, not as nested XML.
        Dim results() As Object = Me.Invoke("SaveSignature", New Object() {inventoryIssuedEsignXml})
        Return CType(results(0), String)
    End Function

    Public Function BeginSaveSignature(ByVal inventoryIssuedEsignXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form. The signature text is the only argument besides callback and state.
        Return Me.BeginInvoke("SaveSignature", New Object() {inventoryIssuedEsignXml}, callback, asyncState)
    End Function

    Public Function EndSaveSignature(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub SaveSignatureAsync(ByVal inventoryIssuedEsignXml As String)
        Me.SaveSignatureAsync(inventoryIssuedEsignXml, Nothing)
    End Sub

    Public Overloads Sub SaveSignatureAsync(ByVal inventoryIssuedEsignXml As String, ByVal userState As Object)
        If (Me.SaveSignatureOperationCompleted Is Nothing) Then
            Me.SaveSignatureOperationCompleted = AddressOf Me.OnSaveSignatureOperationCompleted
        End If
        ' The signature text goes out in a one-element array; userState is returned unchanged to
        ' the SaveSignatureCompleted handler.
        Me.InvokeAsync("SaveSignature", New Object() {inventoryIssuedEsignXml}, Me.SaveSignatureOperationCompleted, userState)
    End Sub

    Private Sub OnSaveSignatureOperationCompleted(ByVal arg As Object)
        If (Not (Me.SaveSignatureCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SaveSignatureCompleted(Me, New SaveSignatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' The eight parameters are serialized in declaration order. The two Integer ids are written as
    ''' xs:int, mode as an enum member name, and the remaining values as strings.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/SaveIssuances",
        RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices",
        Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    <CompressionSoapExtensionAttribute()> _
    Public Function SaveIssuances(ByVal issuedItems As String, ByVal eSignId As String, ByVal mode As Wic.Inventory.IssuanceTypeEnum, ByVal stateWicId As String, ByVal bfCounselorId As Integer, ByVal nonWicWomanId As Integer, ByVal name As String, ByVal locationID As String) As String
        ' Each value's position in this array must line up with the parameter list. Because
        ' bfCounselorId and nonWicWomanId are both Integer, swapping them would still serialize,
        ' but each value would arrive under the other's element name.
        Dim results() As Object = Me.Invoke("SaveIssuances", New Object() {issuedItems, eSignId, mode, stateWicId, bfCounselorId, nonWicWomanId, name, locationID})
        Return CType(results(0), String)
    End Function

    Public Function BeginSaveIssuances(ByVal issuedItems As String, ByVal eSignId As String, ByVal mode As Wic.Inventory.IssuanceTypeEnum, ByVal stateWicId As String, ByVal bfCounselorId As Integer, ByVal nonWicWomanId As Integer, ByVal name As String, ByVal locationID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same eight-value array as the synchronous call, with callback and asyncState appended
        ' for the Begin pattern.
        Return Me.BeginInvoke("SaveIssuances", New Object() {issuedItems, eSignId, mode, stateWicId, bfCounselorId, nonWicWomanId, name, locationID}, callback, asyncState)
    End Function

    Public Function EndSaveIssuances(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub SaveIssuancesAsync(ByVal issuedItems As String, ByVal eSignId As String, ByVal mode As Wic.Inventory.IssuanceTypeEnum, ByVal stateWicId As String, ByVal bfCounselorId As Integer, ByVal nonWicWomanId As Integer, ByVal name As String, ByVal locationID As String)
        Me.SaveIssuancesAsync(issuedItems, eSignId, mode, stateWicId, bfCounselorId, nonWicWomanId, name, locationID, Nothing)
    End Sub

    Public Overloads Sub SaveIssuancesAsync(ByVal issuedItems As String, ByVal eSignId As String, ByVal mode As Wic.Inventory.IssuanceTypeEnum, ByVal stateWicId As String, ByVal bfCounselorId As Integer, ByVal nonWicWomanId As Integer, ByVal name As String, ByVal locationID As String, ByVal userState As Object)
        ' The cached delegate is shared by all asynchronous SaveIssuances calls on this proxy
        ' instance.
        If (Me.SaveIssuancesOperationCompleted Is Nothing) Then
            Me.SaveIssuancesOperationCompleted = AddressOf Me.OnSaveIssuancesOperationCompleted
        End If
        ' The nine-argument overload passes userState through so a handler can match a completed
        ' save to the request that started it.
        Me.InvokeAsync("SaveIssuances", New Object() {issuedItems, eSignId, mode, stateWicId, bfCounselorId, nonWicWomanId, name, locationID}, Me.SaveIssuancesOperationCompleted, userState)
    End Sub

    Private Sub OnSaveIssuancesOperationCompleted(ByVal arg As Object)
        If (Not (Me.SaveIssuancesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SaveIssuancesCompleted(Me, New SaveIssuancesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' The Boolean argument is serialized as the XML text true or false.
    ''' </summary>
    <CompressionSoapExtensionAttribute()> _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/ReturnItem",
        RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices",
        Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function ReturnItem(ByVal inventoryIssuedListItem As String, ByVal isReturnedToManufacturer As Boolean) As String
        ' The order inventoryIssuedListItem, isReturnedToManufacturer must match the parameter
        ' list.
        Dim results() As Object = Me.Invoke("ReturnItem", New Object() {inventoryIssuedListItem, isReturnedToManufacturer})
        Return CType(results(0), String)
    End Function

    Public Function BeginReturnItem(ByVal inventoryIssuedListItem As String, ByVal isReturnedToManufacturer As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("ReturnItem", New Object() {inventoryIssuedListItem, isReturnedToManufacturer}, callback, asyncState)
    End Function

    Public Function EndReturnItem(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub ReturnItemAsync(ByVal inventoryIssuedListItem As String, ByVal isReturnedToManufacturer As Boolean)
        Me.ReturnItemAsync(inventoryIssuedListItem, isReturnedToManufacturer, Nothing)
    End Sub

    Public Overloads Sub ReturnItemAsync(ByVal inventoryIssuedListItem As String, ByVal isReturnedToManufacturer As Boolean, ByVal userState As Object)
        ' First-use initialization of the ReturnItem completion delegate; later calls skip
        ' straight to InvokeAsync.
        If (Me.ReturnItemOperationCompleted Is Nothing) Then
            Me.ReturnItemOperationCompleted = AddressOf Me.OnReturnItemOperationCompleted
        End If
        Me.InvokeAsync("ReturnItem", New Object() {inventoryIssuedListItem, isReturnedToManufacturer}, Me.ReturnItemOperationCompleted, userState)
    End Sub

    Private Sub OnReturnItemOperationCompleted(ByVal arg As Object)
        If (Not (Me.ReturnItemCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ReturnItemCompleted(Me, New ReturnItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Operation with no parameters, so the wrapped request element is sent with no children.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetInventoryLocationClinicItems",
        RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices",
        Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    <CompressionSoapExtensionAttribute()> _
    Public Function GetInventoryLocationClinicItems() As String
        ' New Object(-1) {} declares an upper bound of -1, which creates a zero-length array and
        ' tells Invoke there are no arguments to serialize.
        Dim results() As Object = Me.Invoke("GetInventoryLocationClinicItems", New Object(-1) {})
        Return CType(results(0), String)
    End Function

    Public Function BeginGetInventoryLocationClinicItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The empty argument array is used here as well; only callback and asyncState vary per
        ' call.
        Return Me.BeginInvoke("GetInventoryLocationClinicItems", New Object(-1) {}, callback, asyncState)
    End Function

    Public Function EndGetInventoryLocationClinicItems(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub GetInventoryLocationClinicItemsAsync()
        ' With no parameters, the only input to the async call is the optional userState, which is
        ' Nothing here.
        Me.GetInventoryLocationClinicItemsAsync(Nothing)
    End Sub

    Public Overloads Sub GetInventoryLocationClinicItemsAsync(ByVal userState As Object)
        If (Me.GetInventoryLocationClinicItemsOperationCompleted Is Nothing) Then
            Me.GetInventoryLocationClinicItemsOperationCompleted = AddressOf Me.OnGetInventoryLocationClinicItemsOperationCompleted
        End If
        ' Uses the same empty argument array as the blocking call.
        Me.InvokeAsync("GetInventoryLocationClinicItems", New Object(-1) {}, Me.GetInventoryLocationClinicItemsOperationCompleted, userState)
    End Sub

    Private Sub OnGetInventoryLocationClinicItemsOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetInventoryLocationClinicItemsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetInventoryLocationClinicItemsCompleted(Me, New GetInventoryLocationClinicItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' The four arguments are a serial number, a status string, and two Integer ids, serialized as
    ''' elements in that order.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetConsignedBreastpumpItems",
        RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices",
        Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    <CompressionSoapExtensionAttribute()> _
    Public Function GetConsignedBreastpumpItems(ByVal serialNumber As String, ByVal status As String, ByVal productid As Integer, ByVal locationID As Integer) As String
        ' The four-parameter form of GetConsignedBreastpumpItems keeps the default message name.
        ' Invoke therefore uses the plain name, which selects this method's metadata, not the
        ' one-parameter overload's.
        Dim results() As Object = Me.Invoke("GetConsignedBreastpumpItems", New Object() {serialNumber, status, productid, locationID})
        Return CType(results(0), String)
    End Function

    Public Function BeginGetConsignedBreastpumpItems(ByVal serialNumber As String, ByVal status As String, ByVal productid As Integer, ByVal locationID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetConsignedBreastpumpItems", New Object() {serialNumber, status, productid, locationID}, callback, asyncState)
    End Function

    Public Function EndGetConsignedBreastpumpItems(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub GetConsignedBreastpumpItemsAsync(ByVal serialNumber As String, ByVal status As String, ByVal productid As Integer, ByVal locationID As Integer)
        Me.GetConsignedBreastpumpItemsAsync(serialNumber, status, productid, locationID, Nothing)
    End Sub

    ''' <summary>
    ''' The completion delegate cached for this operation is separate from the one used by the
    ''' one-parameter overload.
    ''' </summary>
    Public Overloads Sub GetConsignedBreastpumpItemsAsync(ByVal serialNumber As String, ByVal status As String, ByVal productid As Integer, ByVal locationID As Integer, ByVal userState As Object)
        If (Me.GetConsignedBreastpumpItemsOperationCompleted Is Nothing) Then
            Me.GetConsignedBreastpumpItemsOperationCompleted = AddressOf Me.OnGetConsignedBreastpumpItemsOperationCompleted
        End If
        ' The argument array follows the parameter order serialNumber, status, productid,
        ' locationID.
        Me.InvokeAsync("GetConsignedBreastpumpItems", New Object() {serialNumber, status, productid, locationID}, Me.GetConsignedBreastpumpItemsOperationCompleted, userState)
    End Sub

    Private Sub OnGetConsignedBreastpumpItemsOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetConsignedBreastpumpItemsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetConsignedBreastpumpItemsCompleted(Me, New GetConsignedBreastpumpItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' This one-parameter overload shares its .NET name with the four-parameter
    ''' GetConsignedBreastpumpItems. MessageName "GetConsignedBreastpumpItems1" gives it its own key
    ''' for the base class, while on the wire it is sent as GetProductBasedonLocation, and the
    ''' return-type attribute reads the result from GetProductBasedonLocationResult.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetProductBasedonLocation",
        RequestElementName:="GetProductBasedonLocation", RequestNamespace:="http://localhost/Wic.Services/InventoryServices",
        ResponseElementName:="GetProductBasedonLocationResponse", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices",
        Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    <CompressionSoapExtensionAttribute()> _
    <System.Web.Services.WebMethodAttribute(MessageName:="GetConsignedBreastpumpItems1")> _
    Public Function GetConsignedBreastpumpItems(ByVal locationID As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetProductBasedonLocationResult")> String
        ' Invoke must receive "GetConsignedBreastpumpItems1", the MessageName, to reach this
        ' overload's metadata. The plain name would select the four-parameter operation and
        ' mismatch the single argument.
        Dim results() As Object = Me.Invoke("GetConsignedBreastpumpItems1", New Object() {locationID})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' The Begin and End methods carry the 1 suffix because they cannot share a signature-based
    ''' name with the four-parameter pair.
    ''' </summary>
    Public Function BeginGetConsignedBreastpumpItems1(ByVal locationID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetConsignedBreastpumpItems1", New Object() {locationID}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Use this End method only with an IAsyncResult from BeginGetConsignedBreastpumpItems1.
    ''' </summary>
    Public Function EndGetConsignedBreastpumpItems1(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Forwards to the userState overload with Nothing, as the other short Async overloads do.
    ''' </summary>
    Public Overloads Sub GetConsignedBreastpumpItems1Async(ByVal locationID As Integer)
        Me.GetConsignedBreastpumpItems1Async(locationID, Nothing)
    End Sub

    Public Overloads Sub GetConsignedBreastpumpItems1Async(ByVal locationID As Integer, ByVal userState As Object)
        ' Caches the completion delegate in its own field, separate from the four-parameter
        ' operation's field.
        If (Me.GetConsignedBreastpumpItems1OperationCompleted Is Nothing) Then
            Me.GetConsignedBreastpumpItems1OperationCompleted = AddressOf Me.OnGetConsignedBreastpumpItems1OperationCompleted
        End If
        ' Keyed by the MessageName, so the async call reaches the GetProductBasedonLocation
        ' operation with locationID as its only argument.
        Me.InvokeAsync("GetConsignedBreastpumpItems1", New Object() {locationID}, Me.GetConsignedBreastpumpItems1OperationCompleted, userState)
    End Sub
End Class
End Namespace
