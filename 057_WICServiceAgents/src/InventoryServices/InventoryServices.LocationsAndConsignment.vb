' Client-side SOAP proxy members that call inventory web-service operations over HTTP: listing
' breastpump detail items and inventory locations, looking up location machines and single
' locations, querying consigned and issued stock per product and clinic, consigning stock,
' returning items to a manufacturer, marking order items received and fetching a report. Most
' operations come in three shapes that share one pipeline: a blocking call through Invoke, a
' Begin/End pair over BeginInvoke and EndInvoke, and an event-based Async overload pair through
' InvokeAsync. On the event path, each operation lazily stores a completion callback in its own
' field. That callback then raises the operation's Completed event, with the outcome wrapped in
' event args. Every value-returning operation here hands back a String, and parsing it is left to
' callers.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace InventoryServices

    Partial Public Class InventoryServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetMultipleUseBreastpumpDetailL"& _ 
            "istItems", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Overloads Function GetMultipleUseBreastpumpDetailListItems() As String
            ' Invoke finds the SOAP attributes of the method named by its first argument on this
            ' class, so this string must match the method name exactly. New Object(-1) {} has an
            ' upper bound of -1, which makes an array of zero elements, because the operation
            ' takes no parameters. The call blocks until the response arrives and throws on a SOAP
            ' fault or a transport failure.
            Dim results() As Object = Me.Invoke("GetMultipleUseBreastpumpDetailListItems", New Object(-1) {})
            ' The wrapped response carries its single return value at index 0. CType turns it into
            ' a String, and a Nothing value stays Nothing rather than becoming an empty string.
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Function BeginGetMultipleUseBreastpumpDetailListItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking and returns only a handle. The callback
            ' runs once the response is in, and asyncState travels on the IAsyncResult. The value
            ' itself is only obtained by passing that handle to
            ' EndGetMultipleUseBreastpumpDetailListItems.
            Return Me.BeginInvoke("GetMultipleUseBreastpumpDetailListItems", New Object(-1) {}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetMultipleUseBreastpumpDetailListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request is still running and rethrows any fault it hit, so
            ' errors surface here rather than in the Begin call. It needs the IAsyncResult
            ' produced by the matching Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetMultipleUseBreastpumpDetailListItemsAsync()
            ' With a Nothing userState, the Completed handler gets no state that tells this call
            ' apart from other pending calls of the same operation.
            Me.GetMultipleUseBreastpumpDetailListItemsAsync(Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetMultipleUseBreastpumpDetailListItemsAsync(ByVal userState As Object)
            ' The callback delegate is created on first use and then kept in this operation's own
            ' field, so later Async calls reuse it instead of allocating a new delegate each time.
            If (Me.GetMultipleUseBreastpumpDetailListItemsOperationCompleted Is Nothing) Then
                Me.GetMultipleUseBreastpumpDetailListItemsOperationCompleted = AddressOf Me.OnGetMultipleUseBreastpumpDetailListItemsOperationCompleted
            End If
            ' InvokeAsync sends the request and later calls the stored callback with an
            ' InvokeCompletedEventArgs. The framework posts that callback through the
            ' synchronization context captured at the start, so in a UI application the Completed
            ' event runs on the UI thread.
            Me.InvokeAsync("GetMultipleUseBreastpumpDetailListItems", New Object(-1) {}, Me.GetMultipleUseBreastpumpDetailListItemsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Target of the stored callback. It turns the framework's generic completion data into
        ''' this operation's own Completed event.
        ''' </summary>
        Private Sub OnGetMultipleUseBreastpumpDetailListItemsOperationCompleted(ByVal arg As Object)
            ' Reading the event's hidden backing field skips building event args when no handler
            ' is attached. RaiseEvent with no handlers would do nothing anyway.
            If (Not (Me.GetMultipleUseBreastpumpDetailListItemsCompletedEvent) Is Nothing) Then
                ' The callback parameter is typed Object, so it is cast back to the
                ' InvokeCompletedEventArgs that InvokeAsync supplies. Its Results property holds
                ' the raw return array.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are forwarded unchanged. A failed request still
                ' raises this event, with Error set, so handlers look at Error and Cancelled
                ' before trusting any result.
                RaiseEvent GetMultipleUseBreastpumpDetailListItemsCompleted(Me, New GetMultipleUseBreastpumpDetailListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetInventoryLocations", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Overloads Function GetInventoryLocations() As String
            ' Same zero-argument pattern as the breastpump list call. An empty parameter array is
            ' sent, and the method name matches this function so that Invoke picks up its SOAP and
            ' compression extension attributes.
            Dim results() As Object = Me.Invoke("GetInventoryLocations", New Object(-1) {})
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Function BeginGetInventoryLocations(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke resolves the same method name, so the asynchronous request uses the
            ' attributes declared on GetInventoryLocations and is built the same way as the
            ' blocking one.
            Return Me.BeginInvoke("GetInventoryLocations", New Object(-1) {}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetInventoryLocations(ByVal asyncResult As System.IAsyncResult) As String
            ' The handle must come from BeginGetInventoryLocations. Any failure of that request is
            ' rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetInventoryLocationsAsync()
            ' Delegates to the two-argument overload with no user state.
            Me.GetInventoryLocationsAsync(Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetInventoryLocationsAsync(ByVal userState As Object)
            If (Me.GetInventoryLocationsOperationCompleted Is Nothing) Then
                ' Assigned once, and only when the field is still Nothing. Repeated
                ' GetInventoryLocationsAsync calls share this one delegate.
                Me.GetInventoryLocationsOperationCompleted = AddressOf Me.OnGetInventoryLocationsOperationCompleted
            End If
            ' The request goes out immediately. The result reaches subscribers only through the
            ' GetInventoryLocationsCompleted event, raised from the callback below.
            Me.InvokeAsync("GetInventoryLocations", New Object(-1) {}, Me.GetInventoryLocationsOperationCompleted, userState)
        End Sub

        Private Sub OnGetInventoryLocationsOperationCompleted(ByVal arg As Object)
            ' No allocation or cast happens unless something has subscribed to
            ' GetInventoryLocationsCompleted.
            If (Not (Me.GetInventoryLocationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw results with the original userState, so a handler can match the
                ' response to the call that started it.
                RaiseEvent GetInventoryLocationsCompleted(Me, New GetInventoryLocationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetInventoryLocationMachines", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Overloads Function GetInventoryLocationMachines(ByVal MachineID As String) As String
            ' The one argument is placed in an object array. Invoke maps array items to the
            ' method's parameters by position, so their order must follow the parameter list. A
            ' Nothing MachineID is passed through as Nothing.
            Dim results() As Object = Me.Invoke("GetInventoryLocationMachines", New Object() {MachineID})
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Function BeginGetInventoryLocationMachines(ByVal MachineID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single-element array as the blocking call, and the same ordering rule applies
            ' when parameters are added.
            Return Me.BeginInvoke("GetInventoryLocationMachines", New Object() {MachineID}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetInventoryLocationMachines(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the request started by BeginGetInventoryLocationMachines and
            ' otherwise returns item 0 as a String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetInventoryLocationMachinesAsync(ByVal MachineID As String)
            ' Forwards MachineID with no user state.
            Me.GetInventoryLocationMachinesAsync(MachineID, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetInventoryLocationMachinesAsync(ByVal MachineID As String, ByVal userState As Object)
            ' Lazy, one-time setup of the completion delegate for this operation only.
            If (Me.GetInventoryLocationMachinesOperationCompleted Is Nothing) Then
                Me.GetInventoryLocationMachinesOperationCompleted = AddressOf Me.OnGetInventoryLocationMachinesOperationCompleted
            End If
            ' MachineID is captured in the array when the call starts. Changing the caller's
            ' variable afterwards does not affect the request.
            Me.InvokeAsync("GetInventoryLocationMachines", New Object() {MachineID}, Me.GetInventoryLocationMachinesOperationCompleted, userState)
        End Sub

        Private Sub OnGetInventoryLocationMachinesOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when no handler is attached.
            If (Not (Me.GetInventoryLocationMachinesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInventoryLocationMachinesCompleted(Me, New GetInventoryLocationMachinesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetInventoryLocation", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Overloads Function GetInventoryLocation(ByVal locationID As Integer) As String
            ' locationID is an Integer, so it is boxed into the Object array. For example,
            ' GetInventoryLocation(7) sends the array {7} and returns the String found at
            ' results(0).
            Dim results() As Object = Me.Invoke("GetInventoryLocation", New Object() {locationID})
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Function BeginGetInventoryLocation(ByVal locationID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same one-element array as the blocking call and returns immediately with
            ' the handle.
            Return Me.BeginInvoke("GetInventoryLocation", New Object() {locationID}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetInventoryLocation(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the handle from BeginGetInventoryLocation. An error from the request is
            ' thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetInventoryLocationAsync(ByVal locationID As Integer)
            ' Calls the overload below with Nothing as the user state.
            Me.GetInventoryLocationAsync(locationID, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetInventoryLocationAsync(ByVal locationID As Integer, ByVal userState As Object)
            ' Creates the callback only on the first asynchronous call, then reuses it.
            If (Me.GetInventoryLocationOperationCompleted Is Nothing) Then
                Me.GetInventoryLocationOperationCompleted = AddressOf Me.OnGetInventoryLocationOperationCompleted
            End If
            ' Passes the callback field rather than a new AddressOf each time, which is why the
            ' field is filled first.
            Me.InvokeAsync("GetInventoryLocation", New Object() {locationID}, Me.GetInventoryLocationOperationCompleted, userState)
        End Sub

        Private Sub OnGetInventoryLocationOperationCompleted(ByVal arg As Object)
            ' Does nothing when GetInventoryLocationCompleted has no subscribers.
            If (Not (Me.GetInventoryLocationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Carries Results, Error, Cancelled and UserState into the typed args for this
                ' operation.
                RaiseEvent GetInventoryLocationCompleted(Me, New GetInventoryLocationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetInventoryConsigned", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Overloads Function GetInventoryConsigned(ByVal InventoryLocationID As Integer, ByVal InventoryID As Integer) As String
            ' The two Integer arguments go in parameter order: InventoryLocationID first, then
            ' InventoryID. Both have the same type, so swapping them here would still compile and
            ' would send each value under the other parameter's name.
            Dim results() As Object = Me.Invoke("GetInventoryConsigned", New Object() {InventoryLocationID, InventoryID})
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Function BeginGetInventoryConsigned(ByVal InventoryLocationID As Integer, ByVal InventoryID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the same argument order as the blocking call, InventoryLocationID and then
            ' InventoryID.
            Return Me.BeginInvoke("GetInventoryConsigned", New Object() {InventoryLocationID, InventoryID}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetInventoryConsigned(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns item 0 of the response as a String, or rethrows the request's failure.
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetInventoryConsignedAsync(ByVal InventoryLocationID As Integer, ByVal InventoryID As Integer)
            ' Passes both IDs on with no user state.
            Me.GetInventoryConsignedAsync(InventoryLocationID, InventoryID, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetInventoryConsignedAsync(ByVal InventoryLocationID As Integer, ByVal InventoryID As Integer, ByVal userState As Object)
            ' Lazy initialization of this operation's completion delegate. It runs once per proxy
            ' instance.
            If (Me.GetInventoryConsignedOperationCompleted Is Nothing) Then
                Me.GetInventoryConsignedOperationCompleted = AddressOf Me.OnGetInventoryConsignedOperationCompleted
            End If
            ' The argument order here must stay identical to the blocking and Begin forms, since
            ' all three reach the same service method.
            Me.InvokeAsync("GetInventoryConsigned", New Object() {InventoryLocationID, InventoryID}, Me.GetInventoryConsignedOperationCompleted, userState)
        End Sub

        Private Sub OnGetInventoryConsignedOperationCompleted(ByVal arg As Object)
            ' Only builds event args when GetInventoryConsignedCompleted has handlers.
            If (Not (Me.GetInventoryConsignedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event with the original userState, so overlapping calls can be
                ' told apart by state.
                RaiseEvent GetInventoryConsignedCompleted(Me, New GetInventoryConsignedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetInventoryConsignedForProductClini"& _ 
            "c", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Overloads Function GetInventoryConsignedForProductClinic(ByVal productID As Integer, ByVal clinicID As Integer) As String
            ' productID comes first and clinicID second. Both are Integer, so a reversed array
            ' would go unnoticed by the compiler and would query the wrong product and clinic
            ' pair.
            Dim results() As Object = Me.Invoke("GetInventoryConsignedForProductClinic", New Object() {productID, clinicID})
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Function BeginGetInventoryConsignedForProductClinic(ByVal productID As Integer, ByVal clinicID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same ordered pair, productID then clinicID, as the blocking call.
            Return Me.BeginInvoke("GetInventoryConsignedForProductClinic", New Object() {productID, clinicID}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetInventoryConsignedForProductClinic(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the String at index 0 of the response, or throws the error that ended the
            ' request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetInventoryConsignedForProductClinicAsync(ByVal productID As Integer, ByVal clinicID As Integer)
            ' Forwards both IDs with a Nothing user state.
            Me.GetInventoryConsignedForProductClinicAsync(productID, clinicID, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetInventoryConsignedForProductClinicAsync(ByVal productID As Integer, ByVal clinicID As Integer, ByVal userState As Object)
            If (Me.GetInventoryConsignedForProductClinicOperationCompleted Is Nothing) Then
                ' Stores the delegate once, so every later call of this operation reuses it.
                Me.GetInventoryConsignedForProductClinicOperationCompleted = AddressOf Me.OnGetInventoryConsignedForProductClinicOperationCompleted
            End If
            ' Starts the request. The outcome arrives only through
            ' GetInventoryConsignedForProductClinicCompleted.
            Me.InvokeAsync("GetInventoryConsignedForProductClinic", New Object() {productID, clinicID}, Me.GetInventoryConsignedForProductClinicOperationCompleted, userState)
        End Sub

        Private Sub OnGetInventoryConsignedForProductClinicOperationCompleted(ByVal arg As Object)
            ' Skips the cast and the allocation when nothing listens.
            If (Not (Me.GetInventoryConsignedForProductClinicCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the framework results in the operation's own event args type.
                RaiseEvent GetInventoryConsignedForProductClinicCompleted(Me, New GetInventoryConsignedForProductClinicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetInventoryIssuedForProductClinic", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Overloads Function GetInventoryIssuedForProductClinic(ByVal productID As Integer, ByVal clinicID As Integer) As String
            ' Same parameter shape and ordering rule as the consigned-for-product-and-clinic call:
            ' productID first, then clinicID.
            Dim results() As Object = Me.Invoke("GetInventoryIssuedForProductClinic", New Object() {productID, clinicID})
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Function BeginGetInventoryIssuedForProductClinic(ByVal productID As Integer, ByVal clinicID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start with the same ordered arguments. Only the handle is returned.
            Return Me.BeginInvoke("GetInventoryIssuedForProductClinic", New Object() {productID, clinicID}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetInventoryIssuedForProductClinic(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion if needed, then converts item 0 to String or rethrows any
            ' fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetInventoryIssuedForProductClinicAsync(ByVal productID As Integer, ByVal clinicID As Integer)
            ' Calls the full overload with no user state.
            Me.GetInventoryIssuedForProductClinicAsync(productID, clinicID, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetInventoryIssuedForProductClinicAsync(ByVal productID As Integer, ByVal clinicID As Integer, ByVal userState As Object)
            ' The completion delegate is created only while the field is still Nothing.
            If (Me.GetInventoryIssuedForProductClinicOperationCompleted Is Nothing) Then
                Me.GetInventoryIssuedForProductClinicOperationCompleted = AddressOf Me.OnGetInventoryIssuedForProductClinicOperationCompleted
            End If
            ' The request runs in the background, and the callback field receives its completion.
            Me.InvokeAsync("GetInventoryIssuedForProductClinic", New Object() {productID, clinicID}, Me.GetInventoryIssuedForProductClinicOperationCompleted, userState)
        End Sub

        Private Sub OnGetInventoryIssuedForProductClinicOperationCompleted(ByVal arg As Object)
            ' No event is raised when there are no subscribers.
            If (Not (Me.GetInventoryIssuedForProductClinicCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the results, error, cancellation flag and user state to the typed
                ' event.
                RaiseEvent GetInventoryIssuedForProductClinicCompleted(Me, New GetInventoryIssuedForProductClinicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/ConsignBFInventory", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Overloads Sub ConsignBFInventory(ByVal bfInventoryListItem As String, ByVal locationId As Integer, ByVal quantity As Integer)
            ' The operation is a Sub, so the response array from Invoke is discarded. Success
            ' shows only as the absence of an exception. The three arguments follow parameter
            ' order: bfInventoryListItem, then locationId, then quantity.
            Me.Invoke("ConsignBFInventory", New Object() {bfInventoryListItem, locationId, quantity})
        End Sub

        '''<remarks/>
        Public Function BeginConsignBFInventory(ByVal bfInventoryListItem As String, ByVal locationId As Integer, ByVal quantity As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three-element array in the same order, sent without blocking.
            Return Me.BeginInvoke("ConsignBFInventory", New Object() {bfInventoryListItem, locationId, quantity}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Sub EndConsignBFInventory(ByVal asyncResult As System.IAsyncResult)
            ' Returns nothing, yet it is the point where a failed consign request's exception
            ' surfaces.
            Me.EndInvoke(asyncResult)
        End Sub

        '''<remarks/>
        Public Overloads Sub ConsignBFInventoryAsync(ByVal bfInventoryListItem As String, ByVal locationId As Integer, ByVal quantity As Integer)
            ' Forwards all three arguments with no user state.
            Me.ConsignBFInventoryAsync(bfInventoryListItem, locationId, quantity, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub ConsignBFInventoryAsync(ByVal bfInventoryListItem As String, ByVal locationId As Integer, ByVal quantity As Integer, ByVal userState As Object)
            ' Sets up the completion delegate once for this operation.
            If (Me.ConsignBFInventoryOperationCompleted Is Nothing) Then
                Me.ConsignBFInventoryOperationCompleted = AddressOf Me.OnConsignBFInventoryOperationCompleted
            End If
            ' Starts the consign request. Completion is reported through
            ' ConsignBFInventoryCompleted.
            Me.InvokeAsync("ConsignBFInventory", New Object() {bfInventoryListItem, locationId, quantity}, Me.ConsignBFInventoryOperationCompleted, userState)
        End Sub

        Private Sub OnConsignBFInventoryOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when no handler is attached.
            If (Not (Me.ConsignBFInventoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' There is no return value to carry, so the general AsyncCompletedEventArgs holds
                ' only Error, Cancelled and UserState. Handlers learn of success only when Error
                ' is Nothing and Cancelled is False.
                RaiseEvent ConsignBFInventoryCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/ReturnToManufacturer", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Overloads Function ReturnToManufacturer(ByVal inventoryReturnedItem As String, ByVal inventoryId As Integer, ByVal isTracked As Boolean, ByVal inventoryItemId As Integer, ByVal inventoryItemStatus As String) As String
            ' Five arguments of mixed types are sent in parameter order: the returned-item string,
            ' inventoryId, isTracked, inventoryItemId and inventoryItemStatus. The two Integer IDs
            ' and the two Strings could be swapped without a compile error, so the order needs
            ' care.
            Dim results() As Object = Me.Invoke("ReturnToManufacturer", New Object() {inventoryReturnedItem, inventoryId, isTracked, inventoryItemId, inventoryItemStatus})
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Function BeginReturnToManufacturer(ByVal inventoryReturnedItem As String, ByVal inventoryId As Integer, ByVal isTracked As Boolean, ByVal inventoryItemId As Integer, ByVal inventoryItemStatus As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same five-element array as the blocking call before the callback and
            ' asyncState are added.
            Return Me.BeginInvoke("ReturnToManufacturer", New Object() {inventoryReturnedItem, inventoryId, isTracked, inventoryItemId, inventoryItemStatus}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndReturnToManufacturer(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the String at index 0 of the response, or rethrows the request's failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub ReturnToManufacturerAsync(ByVal inventoryReturnedItem As String, ByVal inventoryId As Integer, ByVal isTracked As Boolean, ByVal inventoryItemId As Integer, ByVal inventoryItemStatus As String)
            ' Forwards all five arguments with a Nothing user state.
            Me.ReturnToManufacturerAsync(inventoryReturnedItem, inventoryId, isTracked, inventoryItemId, inventoryItemStatus, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub ReturnToManufacturerAsync(ByVal inventoryReturnedItem As String, ByVal inventoryId As Integer, ByVal isTracked As Boolean, ByVal inventoryItemId As Integer, ByVal inventoryItemStatus As String, ByVal userState As Object)
            ' One-time creation of this operation's completion delegate.
            If (Me.ReturnToManufacturerOperationCompleted Is Nothing) Then
                Me.ReturnToManufacturerOperationCompleted = AddressOf Me.OnReturnToManufacturerOperationCompleted
            End If
            ' The boxed Boolean isTracked and both Integers are captured when the call starts.
            Me.InvokeAsync("ReturnToManufacturer", New Object() {inventoryReturnedItem, inventoryId, isTracked, inventoryItemId, inventoryItemStatus}, Me.ReturnToManufacturerOperationCompleted, userState)
        End Sub

        Private Sub OnReturnToManufacturerOperationCompleted(ByVal arg As Object)
            ' Skips the work when ReturnToManufacturerCompleted has no subscribers.
            If (Not (Me.ReturnToManufacturerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses typed event args because this operation returns a value, unlike the consign
                ' and received operations.
                RaiseEvent ReturnToManufacturerCompleted(Me, New ReturnToManufacturerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/MarkFullItemReceived", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Overloads Sub MarkFullItemReceived(ByVal orderRequestId As Integer, ByVal dateReceived As Date, ByVal useFoodFunds As Boolean)
            ' Another Sub, so the response is discarded and only an exception signals failure.
            ' dateReceived is a Date value type, so a caller that never sets it sends the default
            ' Date instead of an empty value.
            Me.Invoke("MarkFullItemReceived", New Object() {orderRequestId, dateReceived, useFoodFunds})
        End Sub

        '''<remarks/>
        Public Function BeginMarkFullItemReceived(ByVal orderRequestId As Integer, ByVal dateReceived As Date, ByVal useFoodFunds As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same three-argument request without blocking.
            Return Me.BeginInvoke("MarkFullItemReceived", New Object() {orderRequestId, dateReceived, useFoodFunds}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Sub EndMarkFullItemReceived(ByVal asyncResult As System.IAsyncResult)
            ' Rethrows any error from the request. There is no result to return.
            Me.EndInvoke(asyncResult)
        End Sub

        '''<remarks/>
        Public Overloads Sub MarkFullItemReceivedAsync(ByVal orderRequestId As Integer, ByVal dateReceived As Date, ByVal useFoodFunds As Boolean)
            ' Calls the full overload with no user state.
            Me.MarkFullItemReceivedAsync(orderRequestId, dateReceived, useFoodFunds, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub MarkFullItemReceivedAsync(ByVal orderRequestId As Integer, ByVal dateReceived As Date, ByVal useFoodFunds As Boolean, ByVal userState As Object)
            ' Creates this operation's completion delegate the first time only.
            If (Me.MarkFullItemReceivedOperationCompleted Is Nothing) Then
                Me.MarkFullItemReceivedOperationCompleted = AddressOf Me.OnMarkFullItemReceivedOperationCompleted
            End If
            ' Argument order orderRequestId, dateReceived, useFoodFunds matches the blocking and
            ' Begin forms.
            Me.InvokeAsync("MarkFullItemReceived", New Object() {orderRequestId, dateReceived, useFoodFunds}, Me.MarkFullItemReceivedOperationCompleted, userState)
        End Sub

        Private Sub OnMarkFullItemReceivedOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when nothing listens.
            If (Not (Me.MarkFullItemReceivedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No result exists, so only error, cancellation and user state are reported
                ' through AsyncCompletedEventArgs.
                RaiseEvent MarkFullItemReceivedCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetBPInventoryReportListItems", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Overloads Function GetBPInventoryReportListItems(ByVal serviceSiteIds() As String, ByVal subClassUse As String, ByVal subClassType As String, ByVal fromDate As Date, ByVal toDate As Date) As String
            ' serviceSiteIds goes in as a single element of the parameter array rather than being
            ' spread out, so the five slots line up with the five parameters. An empty or Nothing
            ' array is forwarded as given, and both dates are sent as Date values.
            Dim results() As Object = Me.Invoke("GetBPInventoryReportListItems", New Object() {serviceSiteIds, subClassUse, subClassType, fromDate, toDate})
            ' The report content comes back as one String at index 0, or as Nothing when the
            ' service returns no value.
            Return CType(results(0),String)
        End Function

    End Class

End Namespace
