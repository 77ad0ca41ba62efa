' Exposes operations of a vendor SOAP web service as client methods, each in up to three forms: a
' blocking call, a Begin/End pair, and event-based Async overloads whose completion comes back
' through a private handler that raises a typed Completed event. Every form hands its work to the
' SoapHttpClientProtocol base, which serializes the argument array into a wrapped, literal SOAP
' body, posts it, and returns the reply as an object array whose first element is the operation's
' string result. The Async path keeps one completion delegate per operation in a field, created on
' first use and reused afterwards. Option Strict Off relaxes compile-time type checking for
' everything in this file.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Runs when an InvokeAsync started for SearchForVoucherReconciliations finishes; the base
        ''' class posts it to the synchronization context current when the call began, so handlers
        ''' may touch objects owned by that thread.
        ''' </summary>
        Private Sub OnSearchForVoucherReconciliationsOperationCompleted(ByVal arg As Object)
            ' SearchForVoucherReconciliationsCompletedEvent is the hidden delegate field VB
            ' creates for the event; testing it first skips the cast and the event-args allocation
            ' when nobody is subscribed.
            If (Not (Me.SearchForVoucherReconciliationsCompletedEvent) Is Nothing) Then
                ' The Object argument is the InvokeCompletedEventArgs built by the base class; any
                ' other type would throw InvalidCastException on this cast.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged, so a failed or
                ' cancelled call still raises the event and handlers should look at Error and
                ' Cancelled before using the results.
                RaiseEvent SearchForVoucherReconciliationsCompleted(Me, New SearchForVoucherReconciliationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' With Literal use and Wrapped style, FoodInstrumentID travels as a child element inside a
        ''' GetFoodInstrumentByID wrapper in the given request namespace, and the reply is read from
        ''' the matching response wrapper; the action URI and namespaces must equal what the service
        ''' publishes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFoodInstrumentByID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFoodInstrumentByID(ByVal FoodInstrumentID As String) As String
            ' Invoke blocks until the reply arrives or the request times out; the name string must
            ' match this method's own name because the base class finds the SOAP attributes above
            ' by it, and a SOAP fault is thrown here as a SoapException.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentByID", New Object() {FoodInstrumentID})
            ' Element 0 of the reply array holds the return value; a nil response element gives
            ' Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request and returns at once; callback runs on a worker thread when the
        ''' reply arrives, not on the caller's synchronization context, and asyncState rides along
        ''' on the returned IAsyncResult.
        ''' </summary>
        Public Function BeginGetFoodInstrumentByID(ByVal FoodInstrumentID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array must keep the synchronous method's argument order, because the serializer
            ' maps values to parameter elements by position.
            Return Me.BeginInvoke("GetFoodInstrumentByID", New Object() {FoodInstrumentID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Takes the IAsyncResult from BeginGetFoodInstrumentByID; calling it before the request
        ''' completes blocks until it does.
        ''' </summary>
        Public Function EndGetFoodInstrumentByID(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke rethrows any transport error or SOAP fault from the request, so failures
            ' of the Begin path appear here rather than inside the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the event-based call with no user state, so the Completed event's UserState is
        ''' Nothing.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentByIDAsync(ByVal FoodInstrumentID As String)
            Me.GetFoodInstrumentByIDAsync(FoodInstrumentID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns immediately and later raises GetFoodInstrumentByIDCompleted; userState comes
        ''' back as the event's UserState and is also the value CancelAsync uses to pick this
        ''' request.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentByIDAsync(ByVal FoodInstrumentID As String, ByVal userState As Object)
            ' The completion delegate is built once per client instance and stored, so later calls
            ' reuse it instead of allocating a new one each time.
            If (Me.GetFoodInstrumentByIDOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentByIDOperationCompleted = AddressOf Me.OnGetFoodInstrumentByIDOperationCompleted
            End If
            ' Errors from the request are not thrown from this call; they reach the completion
            ' handler in the Error property.
            Me.InvokeAsync("GetFoodInstrumentByID", New Object() {FoodInstrumentID}, Me.GetFoodInstrumentByIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's untyped completion callback into the typed
        ''' GetFoodInstrumentByIDCompleted event, reached through the delegate stored in
        ''' GetFoodInstrumentByIDAsync.
        ''' </summary>
        Private Sub OnGetFoodInstrumentByIDOperationCompleted(ByVal arg As Object)
            ' With no subscriber the reply is dropped after the request completes, because the
            ' event is the only place an Async call's result can be observed.
            If (Not (Me.GetFoodInstrumentByIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string result sits at Results(0), the same slot the synchronous method
                ' reads.
                RaiseEvent GetFoodInstrumentByIDCompleted(Me, New GetFoodInstrumentByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Order inside an attribute list carries no meaning, so listing these attributes in a
        ''' different order than GetFoodInstrumentByID changes nothing.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFoodInstrument", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFoodInstrument(ByVal SerialNo As String) As String
            ' SerialNo is not checked for Nothing or empty before sending; whatever the service
            ' does with such input returns here as the result or as a SoapException.
            Dim results() As Object = Me.Invoke("GetFoodInstrument", New Object() {SerialNo})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The returned IAsyncResult is the only handle to this request's reply;
        ''' EndGetFoodInstrument needs it to collect the result.
        ''' </summary>
        Public Function BeginGetFoodInstrument(ByVal SerialNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodInstrument", New Object() {SerialNo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Element 0 is the operation's return value; any out parameters would follow it in the
        ''' same array.
        ''' </summary>
        Public Function EndGetFoodInstrument(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Every call through this overload reports UserState Nothing, so handlers cannot tell
        ''' concurrent completions apart by state.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentAsync(ByVal SerialNo As String)
            Me.GetFoodInstrumentAsync(SerialNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Two threads passing the Nothing check together would each store a delegate to the same
        ''' handler, so the outcome is identical either way.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentAsync(ByVal SerialNo As String, ByVal userState As Object)
            If (Me.GetFoodInstrumentOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentOperationCompleted = AddressOf Me.OnGetFoodInstrumentOperationCompleted
            End If
            Me.InvokeAsync("GetFoodInstrument", New Object() {SerialNo}, Me.GetFoodInstrumentOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetFoodInstrumentCompleted with the outcome of a GetFoodInstrumentAsync call, on
        ''' the context captured when that call started.
        ''' </summary>
        Private Sub OnGetFoodInstrumentOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodInstrumentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodInstrumentCompleted(Me, New GetFoodInstrumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The wrapper's child element names come from the parameter names SerialNo,
        ''' deliverySystemType and programCode, so renaming a parameter changes the XML the service
        ''' receives.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFoodInstrumentForType", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFoodInstrumentForType(ByVal SerialNo As String, ByVal deliverySystemType As String, ByVal programCode As String) As String
            ' The array order mirrors the parameter list; swapping deliverySystemType and
            ' programCode here would send each value under the other's element name with no
            ' compile error.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentForType", New Object() {SerialNo, deliverySystemType, programCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' In each Begin method, callback and asyncState follow the operation's own arguments,
        ''' matching BeginInvoke's own parameter order.
        ''' </summary>
        Public Function BeginGetFoodInstrumentForType(ByVal SerialNo As String, ByVal deliverySystemType As String, ByVal programCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodInstrumentForType", New Object() {SerialNo, deliverySystemType, programCode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Call once for each Begin to collect either the string result or the exception the
        ''' request produced.
        ''' </summary>
        Public Function EndGetFoodInstrumentForType(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the four-argument overload with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentForTypeAsync(ByVal SerialNo As String, ByVal deliverySystemType As String, ByVal programCode As String)
            Me.GetFoodInstrumentForTypeAsync(SerialNo, deliverySystemType, programCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' The three arguments are placed into a fresh array when this runs, so the values sent are
        ''' those passed to this call.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentForTypeAsync(ByVal SerialNo As String, ByVal deliverySystemType As String, ByVal programCode As String, ByVal userState As Object)
            If (Me.GetFoodInstrumentForTypeOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentForTypeOperationCompleted = AddressOf Me.OnGetFoodInstrumentForTypeOperationCompleted
            End If
            ' Uses the stored delegate for GetFoodInstrumentForType; a different operation's
            ' delegate here would raise the wrong Completed event.
            Me.InvokeAsync("GetFoodInstrumentForType", New Object() {SerialNo, deliverySystemType, programCode}, Me.GetFoodInstrumentForTypeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetFoodInstrumentForTypeCompleted; Error holds any fault, and the string sits at
        ''' Results(0).
        ''' </summary>
        Private Sub OnGetFoodInstrumentForTypeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodInstrumentForTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodInstrumentForTypeCompleted(Me, New GetFoodInstrumentForTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' FoodInstrumentSetID is the only Integer parameter in this file; it is written as an int
        ''' element in the request.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFoodInstrumentSet", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFoodInstrumentSet(ByVal FoodInstrumentSetID As Integer) As String
            ' Placing the Integer in an Object array boxes it, so the serializer reads a copy of
            ' the value taken at this point.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentSet", New Object() {FoodInstrumentSetID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same Integer argument as the blocking call, boxed into the array passed to BeginInvoke.
        ''' </summary>
        Public Function BeginGetFoodInstrumentSet(ByVal FoodInstrumentSetID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodInstrumentSet", New Object() {FoodInstrumentSetID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure of the request; on success converts element 0 to String.
        ''' </summary>
        Public Function EndGetFoodInstrumentSet(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFoodInstrumentSetAsync(ByVal FoodInstrumentSetID As Integer)
            Me.GetFoodInstrumentSetAsync(FoodInstrumentSetID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate the first time, then starts the request with the boxed
        ''' FoodInstrumentSetID.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentSetAsync(ByVal FoodInstrumentSetID As Integer, ByVal userState As Object)
            If (Me.GetFoodInstrumentSetOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentSetOperationCompleted = AddressOf Me.OnGetFoodInstrumentSetOperationCompleted
            End If
            Me.InvokeAsync("GetFoodInstrumentSet", New Object() {FoodInstrumentSetID}, Me.GetFoodInstrumentSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetFoodInstrumentSetCompleted when subscribed; otherwise the result is discarded.
        ''' </summary>
        Private Sub OnGetFoodInstrumentSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodInstrumentSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodInstrumentSetCompleted(Me, New GetFoodInstrumentSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetFAEventActionDates takes no arguments, so the request body holds only its empty
        ''' wrapper element.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFAEventActionDates", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFAEventActionDates() As String
            ' New Object(-1) {} is a zero-length array, an upper bound of -1 in VB, giving the
            ' serializer an empty parameter list.
            Dim results() As Object = Me.Invoke("GetFAEventActionDates", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Only callback and asyncState are needed, since the operation sends no values.
        ''' </summary>
        Public Function BeginGetFAEventActionDates(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFAEventActionDates", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks if the reply has not arrived yet; rethrows any fault from the request.
        ''' </summary>
        Public Function EndGetFAEventActionDates(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the call with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetFAEventActionDatesAsync()
            Me.GetFAEventActionDatesAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily stores the completion delegate, then starts the parameterless request with an
        ''' empty argument array.
        ''' </summary>
        Public Overloads Sub GetFAEventActionDatesAsync(ByVal userState As Object)
            If (Me.GetFAEventActionDatesOperationCompleted Is Nothing) Then
                Me.GetFAEventActionDatesOperationCompleted = AddressOf Me.OnGetFAEventActionDatesOperationCompleted
            End If
            Me.InvokeAsync("GetFAEventActionDates", New Object(-1) {}, Me.GetFAEventActionDatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetFAEventActionDatesCompleted carrying the string result or the error.
        ''' </summary>
        Private Sub OnGetFAEventActionDatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFAEventActionDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFAEventActionDatesCompleted(Me, New GetFAEventActionDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameterless operations share one shape; only the action URI, the Invoke name
        ''' string and the Completed event differ between them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetPeerGroups", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetPeerGroups() As String
            ' Returns the service's string unparsed; any structure inside it is interpreted by
            ' callers, not here.
            Dim results() As Object = Me.Invoke("GetPeerGroups", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts GetPeerGroups without blocking; the reply is collected by EndGetPeerGroups.
        ''' </summary>
        Public Function BeginGetPeerGroups(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPeerGroups", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Element 0 of the array from EndInvoke is the peer-group string.
        ''' </summary>
        Public Function EndGetPeerGroups(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetPeerGroupsAsync()
            Me.GetPeerGroupsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The request starts here; the outcome arrives later through GetPeerGroupsCompleted.
        ''' </summary>
        Public Overloads Sub GetPeerGroupsAsync(ByVal userState As Object)
            If (Me.GetPeerGroupsOperationCompleted Is Nothing) Then
                Me.GetPeerGroupsOperationCompleted = AddressOf Me.OnGetPeerGroupsOperationCompleted
            End If
            Me.InvokeAsync("GetPeerGroups", New Object(-1) {}, Me.GetPeerGroupsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Fires GetPeerGroupsCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGetPeerGroupsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPeerGroupsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPeerGroupsCompleted(Me, New GetPeerGroupsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetCorporateParents sends no values; the reply string is its whole result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCorporateParents", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetCorporateParents() As String
            ' A zero-length argument array matches the operation's empty parameter list.
            Dim results() As Object = Me.Invoke("GetCorporateParents", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous start for GetCorporateParents; asyncState returns on the IAsyncResult.
        ''' </summary>
        Public Function BeginGetCorporateParents(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCorporateParents", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetCorporateParents(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetCorporateParentsAsync()
            Me.GetCorporateParentsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The stored delegate is per client instance, so separate instances each build their own.
        ''' </summary>
        Public Overloads Sub GetCorporateParentsAsync(ByVal userState As Object)
            If (Me.GetCorporateParentsOperationCompleted Is Nothing) Then
                Me.GetCorporateParentsOperationCompleted = AddressOf Me.OnGetCorporateParentsOperationCompleted
            End If
            Me.InvokeAsync("GetCorporateParents", New Object(-1) {}, Me.GetCorporateParentsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetCorporateParentsCompleted with the result, error and cancel flag from the base
        ''' class.
        ''' </summary>
        Private Sub OnGetCorporateParentsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCorporateParentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCorporateParentsCompleted(Me, New GetCorporateParentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetCorporateParentsDataTable sends no values and, like the other operations here,
        ''' returns its reply as a String.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCorporateParentsDataTable", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCorporateParentsDataTable() As String
            ' Element 0 of the reply array is returned as that String.
            Dim results() As Object = Me.Invoke("GetCorporateParentsDataTable", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetCorporateParentsDataTable(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCorporateParentsDataTable", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetCorporateParentsDataTable(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetCorporateParentsDataTableAsync()
            Me.GetCorporateParentsDataTableAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Builds the completion delegate on first use, then starts GetCorporateParentsDataTable.
        ''' </summary>
        Public Overloads Sub GetCorporateParentsDataTableAsync(ByVal userState As Object)
            If (Me.GetCorporateParentsDataTableOperationCompleted Is Nothing) Then
                Me.GetCorporateParentsDataTableOperationCompleted = AddressOf Me.OnGetCorporateParentsDataTableOperationCompleted
            End If
            Me.InvokeAsync("GetCorporateParentsDataTable", New Object(-1) {}, Me.GetCorporateParentsDataTableOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetCorporateParentsDataTableCompleted; subscribers should check Error and
        ''' Cancelled first.
        ''' </summary>
        Private Sub OnGetCorporateParentsDataTableOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCorporateParentsDataTableCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCorporateParentsDataTableCompleted(Me, New GetCorporateParentsDataTableCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' VendorID is sent as a string element named VendorID inside the
        ''' GetCorporateParentsForVendor wrapper.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCorporateParentsForVendor", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCorporateParentsForVendor(ByVal VendorID As String) As String
            ' VendorID is not checked here; an empty or Nothing value goes to the service as
            ' given.
            Dim results() As Object = Me.Invoke("GetCorporateParentsForVendor", New Object() {VendorID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetCorporateParentsForVendor(ByVal VendorID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCorporateParentsForVendor", New Object() {VendorID}, callback, asyncState)
        End Function
        
        Public Function EndGetCorporateParentsForVendor(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetCorporateParentsForVendorAsync(ByVal VendorID As String)
            Me.GetCorporateParentsForVendorAsync(VendorID, Nothing)
        End Sub
        
        ''' <summary>
        ''' The single VendorID value goes into the argument array; userState is returned unchanged
        ''' on the Completed event.
        ''' </summary>
        Public Overloads Sub GetCorporateParentsForVendorAsync(ByVal VendorID As String, ByVal userState As Object)
            If (Me.GetCorporateParentsForVendorOperationCompleted Is Nothing) Then
                Me.GetCorporateParentsForVendorOperationCompleted = AddressOf Me.OnGetCorporateParentsForVendorOperationCompleted
            End If
            Me.InvokeAsync("GetCorporateParentsForVendor", New Object() {VendorID}, Me.GetCorporateParentsForVendorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetCorporateParentsForVendorCompleted with the outcome of the vendor-specific
        ''' lookup.
        ''' </summary>
        Private Sub OnGetCorporateParentsForVendorOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCorporateParentsForVendorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCorporateParentsForVendorCompleted(Me, New GetCorporateParentsForVendorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetHighRiskCriterias takes no parameters and returns one string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetHighRiskCriterias", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetHighRiskCriterias() As String
            ' Empty argument array; a fault from the service surfaces as a SoapException.
            Dim results() As Object = Me.Invoke("GetHighRiskCriterias", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetHighRiskCriterias(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHighRiskCriterias", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetHighRiskCriterias(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetHighRiskCriteriasAsync()
            Me.GetHighRiskCriteriasAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The Async form reports its result through GetHighRiskCriteriasCompleted instead of a
        ''' return value.
        ''' </summary>
        Public Overloads Sub GetHighRiskCriteriasAsync(ByVal userState As Object)
            If (Me.GetHighRiskCriteriasOperationCompleted Is Nothing) Then
                Me.GetHighRiskCriteriasOperationCompleted = AddressOf Me.OnGetHighRiskCriteriasOperationCompleted
            End If
            Me.InvokeAsync("GetHighRiskCriterias", New Object(-1) {}, Me.GetHighRiskCriteriasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetHighRiskCriteriasCompleted when someone has subscribed.
        ''' </summary>
        Private Sub OnGetHighRiskCriteriasOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetHighRiskCriteriasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHighRiskCriteriasCompleted(Me, New GetHighRiskCriteriasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetHighRiskFiscalYears also sends no arguments; its string result comes from element 0
        ''' of the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetHighRiskFiscalYears", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetHighRiskFiscalYears() As String
            ' Blocking call; it waits until the reply arrives or the request times out.
            Dim results() As Object = Me.Invoke("GetHighRiskFiscalYears", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetHighRiskFiscalYears(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHighRiskFiscalYears", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetHighRiskFiscalYears(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetHighRiskFiscalYearsAsync()
            Me.GetHighRiskFiscalYearsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily stores the completion delegate, then starts GetHighRiskFiscalYears.
        ''' </summary>
        Public Overloads Sub GetHighRiskFiscalYearsAsync(ByVal userState As Object)
            If (Me.GetHighRiskFiscalYearsOperationCompleted Is Nothing) Then
                Me.GetHighRiskFiscalYearsOperationCompleted = AddressOf Me.OnGetHighRiskFiscalYearsOperationCompleted
            End If
            Me.InvokeAsync("GetHighRiskFiscalYears", New Object(-1) {}, Me.GetHighRiskFiscalYearsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetHighRiskFiscalYearsCompleted with the result or the error.
        ''' </summary>
        Private Sub OnGetHighRiskFiscalYearsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetHighRiskFiscalYearsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHighRiskFiscalYearsCompleted(Me, New GetHighRiskFiscalYearsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends vendorID and then fiscalYear, both as strings, so fiscalYear's text format is
        ''' whatever the service expects to parse.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetTipVendorInvestigation", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTipVendorInvestigation(ByVal vendorID As String, ByVal fiscalYear As String) As String
            ' The array order vendorID, fiscalYear must match the parameter list, because the
            ' serializer assigns element names by position.
            Dim results() As Object = Me.Invoke("GetTipVendorInvestigation", New Object() {vendorID, fiscalYear})
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
