' Client-side SOAP calls for inventory work: looking up items by id and serial number, reading
' issuance history, saving signatures and issuances, returning items, listing clinic items,
' querying consigned breast pumps and saving a loan breast pump location. Each operation is
' offered in up to three forms, and all of them go through the base SoapHttpClientProtocol: a
' blocking method over Invoke, a Begin/End pair over BeginInvoke and EndInvoke, and an Async
' method over InvokeAsync that later raises a Completed event from a private handler. The Async
' path keeps one lazily created delegate field per operation on the instance and reuses it on
' later calls. Arguments are always packed into an Object array in declared parameter order, and
' every value-returning call reads its single result from index 0. Each blocking method carries
' the compression SOAP extension attribute, so its messages pass through that extension.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace InventoryServices

    Partial Public Class InventoryServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Event-based form of the product inventory call; completion arrives through
        ''' GetInventoryForProductCompleted rather than a return value.
        ''' </summary>
        Public Overloads Sub GetInventoryForProductAsync(ByVal productId As Integer, ByVal userState As Object)
            ' The callback delegate is built only on the first call and then reused, so repeated
            ' calls do not allocate a new delegate each time.
            If (Me.GetInventoryForProductOperationCompleted Is Nothing) Then
                Me.GetInventoryForProductOperationCompleted = AddressOf Me.OnGetInventoryForProductOperationCompleted
            End If
            ' InvokeAsync returns at once; userState travels unchanged to the completed event so
            ' callers can tell overlapping requests apart.
            Me.InvokeAsync("GetInventoryForProduct", New Object() {productId}, Me.GetInventoryForProductOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs when InvokeAsync finishes, on the synchronization context that was current when the
        ''' call started, and turns the raw callback argument into a typed event.
        ''' </summary>
        Private Sub OnGetInventoryForProductOperationCompleted(ByVal arg As Object)
            ' With no subscribers the result is dropped, including any error, so nothing is thrown
            ' back to the caller.
            If (Not (Me.GetInventoryForProductCompletedEvent) Is Nothing) Then
                ' The base class passes an InvokeCompletedEventArgs boxed as Object, so the cast
                ' is required to reach Results, Error, Cancelled and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed on as they are; reading the
                ' result is left to the event args class.
                RaiseEvent GetInventoryForProductCompleted(Me, New GetInventoryForProductCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' RequestElementName and ResponseElementName rename the wire elements, so the server sees
        ''' GetInventoryItemWithSerialNo even though the .NET method is GetInventoryItem.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetInventoryItemWithSerialNo", RequestElementName:="GetInventoryItemWithSerialNo", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseElementName:="GetInventoryItemWithSerialNoResponse", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetInventoryItem(ByVal inventoryId As Integer, ByVal serialNumber As String) As <System.Xml.Serialization.XmlElementAttribute("GetInventoryItemWithSerialNoResult")> String
            ' The string passed to Invoke names this proxy method, not the wire element, and must
            ' match it exactly for the call to be resolved.
            Dim results() As Object = Me.Invoke("GetInventoryItem", New Object() {inventoryId, serialNumber})
            ' The response holds one value; CType on a Nothing result yields Nothing rather than
            ' an empty string.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the same call without blocking; the IAsyncResult it returns must later be passed
        ''' to EndGetInventoryItem to get the value or the exception.
        ''' </summary>
        Public Function BeginGetInventoryItem(ByVal inventoryId As Integer, ByVal serialNumber As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetInventoryItem", New Object() {inventoryId, serialNumber}, callback, asyncState)
        End Function

        ''' <summary>
        ''' EndInvoke blocks until the call finishes and rethrows any failure, so exceptions surface
        ''' here and not in BeginGetInventoryItem.
        ''' </summary>
        Public Function EndGetInventoryItem(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Convenience overload that passes Nothing as userState, which is fine when only one such
        ''' call is in flight at a time.
        ''' </summary>
        Public Overloads Sub GetInventoryItemAsync(ByVal inventoryId As Integer, ByVal serialNumber As String)
            Me.GetInventoryItemAsync(inventoryId, serialNumber, Nothing)
        End Sub

        Public Overloads Sub GetInventoryItemAsync(ByVal inventoryId As Integer, ByVal serialNumber As String, ByVal userState As Object)
            If (Me.GetInventoryItemOperationCompleted Is Nothing) Then
                Me.GetInventoryItemOperationCompleted = AddressOf Me.OnGetInventoryItemOperationCompleted
            End If
            ' inventoryId and serialNumber must stay in this order, matching the blocking call's
            ' argument array.
            Me.InvokeAsync("GetInventoryItem", New Object() {inventoryId, serialNumber}, Me.GetInventoryItemOperationCompleted, userState)
        End Sub

        Private Sub OnGetInventoryItemOperationCompleted(ByVal arg As Object)
            ' Events are only raised when a handler is attached, so subscribe before calling
            ' GetInventoryItemAsync or the outcome is lost.
            If (Not (Me.GetInventoryItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInventoryItemCompleted(Me, New GetInventoryItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Without RequestElementName the wrapper element takes the method name GetIssuanceHistory.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetIssuanceHistory", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetIssuanceHistory(ByVal startDate As Date, ByVal endDate As Date, ByVal productTypes As String, ByVal mode As IssuanceTypeEnum, ByVal stateWicId As String) As String
            ' The five arguments go out in declared order: the date range first, then
            ' productTypes, mode and stateWicId, so reordering parameters changes what the server
            ' receives.
            Dim results() As Object = Me.Invoke("GetIssuanceHistory", New Object() {startDate, endDate, productTypes, mode, stateWicId})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Asynchronous start of the history query; callback may run on a worker thread, so UI work
        ''' inside it needs marshalling.
        ''' </summary>
        Public Function BeginGetIssuanceHistory(ByVal startDate As Date, ByVal endDate As Date, ByVal productTypes As String, ByVal mode As IssuanceTypeEnum, ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetIssuanceHistory", New Object() {startDate, endDate, productTypes, mode, stateWicId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Pairs with BeginGetIssuanceHistory and rethrows any SOAP or transport error raised
        ''' during the call.
        ''' </summary>
        Public Function EndGetIssuanceHistory(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Delegates to the six-argument overload with a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetIssuanceHistoryAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal productTypes As String, ByVal mode As IssuanceTypeEnum, ByVal stateWicId As String)
            Me.GetIssuanceHistoryAsync(startDate, endDate, productTypes, mode, stateWicId, Nothing)
        End Sub

        ''' <summary>
        ''' Any earlier assignment of GetIssuanceHistoryOperationCompleted is kept, because the
        ''' field is set only while it is Nothing.
        ''' </summary>
        Public Overloads Sub GetIssuanceHistoryAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal productTypes As String, ByVal mode As IssuanceTypeEnum, ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetIssuanceHistoryOperationCompleted Is Nothing) Then
                Me.GetIssuanceHistoryOperationCompleted = AddressOf Me.OnGetIssuanceHistoryOperationCompleted
            End If
            ' The argument array must mirror the one built by the blocking GetIssuanceHistory so
            ' both paths send identical messages.
            Me.InvokeAsync("GetIssuanceHistory", New Object() {startDate, endDate, productTypes, mode, stateWicId}, Me.GetIssuanceHistoryOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Converts the base-class completion into GetIssuanceHistoryCompleted, which carries the
        ''' string result alongside the error and cancellation flags.
        ''' </summary>
        Private Sub OnGetIssuanceHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetIssuanceHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetIssuanceHistoryCompleted(Me, New GetIssuanceHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Attribute order differs from the methods above but has no effect; both attributes still
        ''' apply to SaveSignature.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/SaveSignature", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SaveSignature(ByVal inventoryIssuedEsignXml As String) As String
            ' A single string argument is sent and the server's string reply is returned
            ' unchanged.
            Dim results() As Object = Me.Invoke("SaveSignature", New Object() {inventoryIssuedEsignXml})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Non-blocking form; the same inventoryIssuedEsignXml value is sent as in the blocking
        ''' call.
        ''' </summary>
        Public Function BeginSaveSignature(ByVal inventoryIssuedEsignXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveSignature", New Object() {inventoryIssuedEsignXml}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Only valid with an IAsyncResult from BeginSaveSignature on this same instance.
        ''' </summary>
        Public Function EndSaveSignature(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Passes Nothing as userState, so handlers cannot tell concurrent signature saves apart.
        ''' </summary>
        Public Overloads Sub SaveSignatureAsync(ByVal inventoryIssuedEsignXml As String)
            Me.SaveSignatureAsync(inventoryIssuedEsignXml, Nothing)
        End Sub

        ''' <summary>
        ''' Shares the SaveSignatureOperationCompleted field across every call on this instance.
        ''' </summary>
        Public Overloads Sub SaveSignatureAsync(ByVal inventoryIssuedEsignXml As String, ByVal userState As Object)
            If (Me.SaveSignatureOperationCompleted Is Nothing) Then
                Me.SaveSignatureOperationCompleted = AddressOf Me.OnSaveSignatureOperationCompleted
            End If
            Me.InvokeAsync("SaveSignature", New Object() {inventoryIssuedEsignXml}, Me.SaveSignatureOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises SaveSignatureCompleted with the server's reply; nothing happens when no handler
        ''' is attached.
        ''' </summary>
        Private Sub OnSaveSignatureOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveSignatureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveSignatureCompleted(Me, New SaveSignatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' SaveIssuances returns nothing, so the response carries no value to read.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/SaveIssuances", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub SaveIssuances(ByVal issuedItems As String, ByVal eSignId As String, ByVal mode As IssuanceTypeEnum, ByVal stateWicId As String, ByVal bfCounselorId As Integer, ByVal nonWicWomanId As Integer, ByVal name As String)
            ' The Invoke result is discarded; a failure still surfaces as an exception from
            ' Invoke.
            Me.Invoke("SaveIssuances", New Object() {issuedItems, eSignId, mode, stateWicId, bfCounselorId, nonWicWomanId, name})
        End Sub

        ''' <summary>
        ''' Seven arguments are packed in the same order as the blocking call before the request
        ''' starts.
        ''' </summary>
        Public Function BeginSaveIssuances(ByVal issuedItems As String, ByVal eSignId As String, ByVal mode As IssuanceTypeEnum, ByVal stateWicId As String, ByVal bfCounselorId As Integer, ByVal nonWicWomanId As Integer, ByVal name As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveIssuances", New Object() {issuedItems, eSignId, mode, stateWicId, bfCounselorId, nonWicWomanId, name}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Waits for completion and rethrows any failure but returns no value.
        ''' </summary>
        Public Sub EndSaveIssuances(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub

        ''' <summary>
        ''' Forwards to the overload with userState set to Nothing.
        ''' </summary>
        Public Overloads Sub SaveIssuancesAsync(ByVal issuedItems As String, ByVal eSignId As String, ByVal mode As IssuanceTypeEnum, ByVal stateWicId As String, ByVal bfCounselorId As Integer, ByVal nonWicWomanId As Integer, ByVal name As String)
            Me.SaveIssuancesAsync(issuedItems, eSignId, mode, stateWicId, bfCounselorId, nonWicWomanId, name, Nothing)
        End Sub

        ''' <summary>
        ''' Same lazy delegate setup as the other Async methods, keyed to the SaveIssuances
        ''' operation.
        ''' </summary>
        Public Overloads Sub SaveIssuancesAsync(ByVal issuedItems As String, ByVal eSignId As String, ByVal mode As IssuanceTypeEnum, ByVal stateWicId As String, ByVal bfCounselorId As Integer, ByVal nonWicWomanId As Integer, ByVal name As String, ByVal userState As Object)
            If (Me.SaveIssuancesOperationCompleted Is Nothing) Then
                Me.SaveIssuancesOperationCompleted = AddressOf Me.OnSaveIssuancesOperationCompleted
            End If
            Me.InvokeAsync("SaveIssuances", New Object() {issuedItems, eSignId, mode, stateWicId, bfCounselorId, nonWicWomanId, name}, Me.SaveIssuancesOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Because the operation has no result, a plain AsyncCompletedEventArgs is raised with only
        ''' error, cancellation and user state.
        ''' </summary>
        Private Sub OnSaveIssuancesOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveIssuancesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveIssuancesCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' ReturnItem sends the item string and a manufacturer flag and gets a string reply.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/ReturnItem", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function ReturnItem(ByVal inventoryIssuedListItem As String, ByVal isReturnedToManufacturer As Boolean) As String
            ' isReturnedToManufacturer is boxed into the array as a Boolean and serialized
            ' alongside the item string.
            Dim results() As Object = Me.Invoke("ReturnItem", New Object() {inventoryIssuedListItem, isReturnedToManufacturer})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts ReturnItem without blocking; pair it with EndReturnItem.
        ''' </summary>
        Public Function BeginReturnItem(ByVal inventoryIssuedListItem As String, ByVal isReturnedToManufacturer As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ReturnItem", New Object() {inventoryIssuedListItem, isReturnedToManufacturer}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the string at index 0 of the finished call or rethrows its error.
        ''' </summary>
        Public Function EndReturnItem(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Shorthand that supplies a Nothing userState.
        ''' </summary>
        Public Overloads Sub ReturnItemAsync(ByVal inventoryIssuedListItem As String, ByVal isReturnedToManufacturer As Boolean)
            Me.ReturnItemAsync(inventoryIssuedListItem, isReturnedToManufacturer, Nothing)
        End Sub

        ''' <summary>
        ''' Caches the completion delegate in ReturnItemOperationCompleted before starting the call.
        ''' </summary>
        Public Overloads Sub ReturnItemAsync(ByVal inventoryIssuedListItem As String, ByVal isReturnedToManufacturer As Boolean, ByVal userState As Object)
            If (Me.ReturnItemOperationCompleted Is Nothing) Then
                Me.ReturnItemOperationCompleted = AddressOf Me.OnReturnItemOperationCompleted
            End If
            Me.InvokeAsync("ReturnItem", New Object() {inventoryIssuedListItem, isReturnedToManufacturer}, Me.ReturnItemOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises ReturnItemCompleted wrapping the string result only when a handler is subscribed.
        ''' </summary>
        Private Sub OnReturnItemOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReturnItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnItemCompleted(Me, New ReturnItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This operation takes no parameters, so the request wrapper element is empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetInventoryLocationClinicItems", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetInventoryLocationClinicItems() As String
            ' New Object(-1) {} has an upper bound of -1, which gives an array of zero elements,
            ' as needed for a call with no arguments.
            Dim results() As Object = Me.Invoke("GetInventoryLocationClinicItems", New Object(-1) {})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Non-blocking form of the parameterless clinic items call, again with an empty argument
        ''' array.
        ''' </summary>
        Public Function BeginGetInventoryLocationClinicItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetInventoryLocationClinicItems", New Object(-1) {}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Reads the single string result once the asynchronous clinic items call has completed.
        ''' </summary>
        Public Function EndGetInventoryLocationClinicItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' No arguments and no userState; forwards Nothing to the overload below.
        ''' </summary>
        Public Overloads Sub GetInventoryLocationClinicItemsAsync()
            Me.GetInventoryLocationClinicItemsAsync(Nothing)
        End Sub

        ''' <summary>
        ''' The userState value is the only input, and it is returned untouched through the
        ''' completed event.
        ''' </summary>
        Public Overloads Sub GetInventoryLocationClinicItemsAsync(ByVal userState As Object)
            If (Me.GetInventoryLocationClinicItemsOperationCompleted Is Nothing) Then
                Me.GetInventoryLocationClinicItemsOperationCompleted = AddressOf Me.OnGetInventoryLocationClinicItemsOperationCompleted
            End If
            ' An empty argument array is still required by InvokeAsync even though the operation
            ' takes no inputs.
            Me.InvokeAsync("GetInventoryLocationClinicItems", New Object(-1) {}, Me.GetInventoryLocationClinicItemsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises GetInventoryLocationClinicItemsCompleted with the result string when a listener
        ''' exists.
        ''' </summary>
        Private Sub OnGetInventoryLocationClinicItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInventoryLocationClinicItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInventoryLocationClinicItemsCompleted(Me, New GetInventoryLocationClinicItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' First of three GetConsignedBreastpumpItems overloads; this one keeps the plain method
        ''' name and filters by serial number, status, product and location.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetConsignedBreastpumpItems", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetConsignedBreastpumpItems(ByVal serialNumber As String, ByVal status As String, ByVal productid As Integer, ByVal locationID As Integer) As String
            ' The four filters are sent in declared order: serialNumber, status, productid,
            ' locationID.
            Dim results() As Object = Me.Invoke("GetConsignedBreastpumpItems", New Object() {serialNumber, status, productid, locationID})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Asynchronous start of the four-filter consigned breast pump query.
        ''' </summary>
        Public Function BeginGetConsignedBreastpumpItems(ByVal serialNumber As String, ByVal status As String, ByVal productid As Integer, ByVal locationID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetConsignedBreastpumpItems", New Object() {serialNumber, status, productid, locationID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes the four-filter query and returns its string result.
        ''' </summary>
        Public Function EndGetConsignedBreastpumpItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards to the five-argument overload with a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetConsignedBreastpumpItemsAsync(ByVal serialNumber As String, ByVal status As String, ByVal productid As Integer, ByVal locationID As Integer)
            Me.GetConsignedBreastpumpItemsAsync(serialNumber, status, productid, locationID, Nothing)
        End Sub

        ''' <summary>
        ''' Uses its own delegate field, separate from those of the numbered overloads below.
        ''' </summary>
        Public Overloads Sub GetConsignedBreastpumpItemsAsync(ByVal serialNumber As String, ByVal status As String, ByVal productid As Integer, ByVal locationID As Integer, ByVal userState As Object)
            If (Me.GetConsignedBreastpumpItemsOperationCompleted Is Nothing) Then
                Me.GetConsignedBreastpumpItemsOperationCompleted = AddressOf Me.OnGetConsignedBreastpumpItemsOperationCompleted
            End If
            Me.InvokeAsync("GetConsignedBreastpumpItems", New Object() {serialNumber, status, productid, locationID}, Me.GetConsignedBreastpumpItemsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises GetConsignedBreastpumpItemsCompleted for the four-filter variant only.
        ''' </summary>
        Private Sub OnGetConsignedBreastpumpItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetConsignedBreastpumpItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetConsignedBreastpumpItemsCompleted(Me, New GetConsignedBreastpumpItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The MessageName GetConsignedBreastpumpItems1 gives this overload a distinct operation
        ''' name, while the element names put GetProductBasedonLocation on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetProductBasedonLocation", RequestElementName:="GetProductBasedonLocation", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseElementName:="GetProductBasedonLocationResponse", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        <System.Web.Services.WebMethod(MessageName:="GetConsignedBreastpumpItems1")>  _
        Public Function GetConsignedBreastpumpItems(ByVal locationID As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetProductBasedonLocationResult")> String
            ' Invoke is called with the MessageName, not the shared method name, which is what
            ' separates this overload from the others of the same name.
            Dim results() As Object = Me.Invoke("GetConsignedBreastpumpItems1", New Object() {locationID})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The Begin and End names carry the 1 suffix because overloads that differ only by return
        ''' type or state could not be told apart otherwise.
        ''' </summary>
        Public Function BeginGetConsignedBreastpumpItems1(ByVal locationID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetConsignedBreastpumpItems1", New Object() {locationID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Ends the location-only query and returns its string result.
        ''' </summary>
        Public Function EndGetConsignedBreastpumpItems1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Location-only shortcut with no userState.
        ''' </summary>
        Public Overloads Sub GetConsignedBreastpumpItems1Async(ByVal locationID As Integer)
            Me.GetConsignedBreastpumpItems1Async(locationID, Nothing)
        End Sub

        ''' <summary>
        ''' The GetConsignedBreastpumpItems1OperationCompleted field keeps this overload's
        ''' completions apart from the unsuffixed variant's.
        ''' </summary>
        Public Overloads Sub GetConsignedBreastpumpItems1Async(ByVal locationID As Integer, ByVal userState As Object)
            If (Me.GetConsignedBreastpumpItems1OperationCompleted Is Nothing) Then
                Me.GetConsignedBreastpumpItems1OperationCompleted = AddressOf Me.OnGetConsignedBreastpumpItems1OperationCompleted
            End If
            Me.InvokeAsync("GetConsignedBreastpumpItems1", New Object() {locationID}, Me.GetConsignedBreastpumpItems1OperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises GetConsignedBreastpumpItems1Completed, so handlers of the four-filter event are
        ''' not called for this overload.
        ''' </summary>
        Private Sub OnGetConsignedBreastpumpItems1OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetConsignedBreastpumpItems1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetConsignedBreastpumpItems1Completed(Me, New GetConsignedBreastpumpItems1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The MessageName GetConsignedBreastpumpItems2 marks this parameterless overload, whose
        ''' wire elements are named GetProductsFromConsignedBreastpumpItems.
        ''' </summary>
        <System.Web.Services.WebMethod(MessageName:="GetConsignedBreastpumpItems2"),  _
         CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetProductsFromConsignedBreastpumpIt" & _
            "ems", RequestElementName:="GetProductsFromConsignedBreastpumpItems", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseElementName:="GetProductsFromConsignedBreastpumpItemsResponse", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetConsignedBreastpumpItems() As <System.Xml.Serialization.XmlElementAttribute("GetProductsFromConsignedBreastpumpItemsResult")> String
            ' An empty argument array is sent under the GetConsignedBreastpumpItems2 name,
            ' matching its MessageName.
            Dim results() As Object = Me.Invoke("GetConsignedBreastpumpItems2", New Object(-1) {})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Non-blocking form of the parameterless overload, again using the 2 suffix.
        ''' </summary>
        Public Function BeginGetConsignedBreastpumpItems2(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetConsignedBreastpumpItems2", New Object(-1) {}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the string result for the parameterless consigned breast pump query.
        ''' </summary>
        Public Function EndGetConsignedBreastpumpItems2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Supplies Nothing as userState to the overload below.
        ''' </summary>
        Public Overloads Sub GetConsignedBreastpumpItems2Async()
            Me.GetConsignedBreastpumpItems2Async(Nothing)
        End Sub

        ''' <summary>
        ''' Uses a dedicated delegate field so this overload's completion raises only its own event.
        ''' </summary>
        Public Overloads Sub GetConsignedBreastpumpItems2Async(ByVal userState As Object)
            If (Me.GetConsignedBreastpumpItems2OperationCompleted Is Nothing) Then
                Me.GetConsignedBreastpumpItems2OperationCompleted = AddressOf Me.OnGetConsignedBreastpumpItems2OperationCompleted
            End If
            Me.InvokeAsync("GetConsignedBreastpumpItems2", New Object(-1) {}, Me.GetConsignedBreastpumpItems2OperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises GetConsignedBreastpumpItems2Completed when a handler is attached.
        ''' </summary>
        Private Sub OnGetConsignedBreastpumpItems2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetConsignedBreastpumpItems2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetConsignedBreastpumpItems2Completed(Me, New GetConsignedBreastpumpItems2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Unlike the other calls, the result is declared as Object, so the reply is not converted
        ''' to a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/SaveLoanBreastpumpLocation", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveLoanBreastpumpLocation(ByVal inventoryItem As String) As Object
            ' The single inventoryItem string is the whole request payload.
            Dim results() As Object = Me.Invoke("SaveLoanBreastpumpLocation", New Object() {inventoryItem})
            ' The first result is returned as it is, with no cast, so callers must check its
            ' runtime type themselves.
            Return results(0)
        End Function

        ''' <summary>
        ''' Starts the save without blocking; pair it with EndSaveLoanBreastpumpLocation.
        ''' </summary>
        Public Function BeginSaveLoanBreastpumpLocation(ByVal inventoryItem As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveLoanBreastpumpLocation", New Object() {inventoryItem}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the raw Object result, matching the blocking method's return type.
        ''' </summary>
        Public Function EndSaveLoanBreastpumpLocation(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function

        ''' <summary>
        ''' Passes a Nothing userState on to the two-argument SaveLoanBreastpumpLocationAsync
        ''' overload.
        ''' </summary>
        Public Overloads Sub SaveLoanBreastpumpLocationAsync(ByVal inventoryItem As String)
            Me.SaveLoanBreastpumpLocationAsync(inventoryItem, Nothing)
        End Sub

    End Class

End Namespace
