' Sends SOAP requests over HTTP through the inherited SoapHttpClientProtocol and hands each reply
' back as a String, without parsing it. Every operation comes in three forms: a blocking call
' built on Invoke, a Begin/End pair built on BeginInvoke and EndInvoke, and a pair of event-based
' Async overloads built on InvokeAsync. The Async form stores its completion delegate in a
' per-operation field. When the base class posts completion back, a private On...Completed method
' wraps the InvokeCompletedEventArgs in an operation-specific args object and raises the matching
' Completed event. The operation-name string in each form must equal the name of the method that
' carries the SoapDocumentMethodAttribute, so a rename must change every call site together.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FoodInstrumentServices
    
    Partial Public Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodItem", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetFoodItem(ByVal foodItemId As Integer) As String
            ' The name passed to Invoke must match a method on this class that carries
            ' SoapDocumentMethodAttribute, because the base class reads the SOAP action and
            ' element names from that method. The array holds the arguments in parameter order. A
            ' SOAP fault is thrown here as an exception, not returned as a value.
            Dim results() As Object = Me.Invoke("GetFoodItem", New Object() {foodItemId})
            ' With a wrapped response, the service's return value is the only entry in the results
            ' array, so index 0 is the string. Option Strict Off is what allows CType to narrow
            ' Object to String without an explicit conversion error.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodItem(ByVal foodItemId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin/End does not post the callback through the caller's synchronization context.
            ' Code run from the callback must marshal back to a UI thread itself.
            Return Me.BeginInvoke("GetFoodItem", New Object() {foodItemId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodItem(ByVal asyncResult As System.IAsyncResult) As String
            ' asyncResult must be the value returned by BeginGetFoodItem on this same instance. A
            ' failed call throws here, not when the callback runs.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' If the deserialized reply element is empty, results(0) can be Nothing, and
            ' CType(Nothing, String) returns Nothing rather than throwing, so callers should allow
            ' for a Nothing string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodItemAsync(ByVal foodItemId As Integer)
            ' Passing Nothing as userState means the completed event cannot tell this call apart
            ' from others running at the same time.
            Me.GetFoodItemAsync(foodItemId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFoodItemAsync(ByVal foodItemId As Integer, ByVal userState As Object)
            ' The delegate is created only once, so all calls share one callback. The outcome is
            ' reported by the completed event, not by this method.
            If (Me.GetFoodItemOperationCompleted Is Nothing) Then
                ' The stored delegate points at a method of this instance, so it stays valid for
                ' as long as the proxy lives and does not need to be rebuilt per call.
                Me.GetFoodItemOperationCompleted = AddressOf Me.OnGetFoodItemOperationCompleted
            End If
            ' InvokeAsync returns at once. Its callback is posted through the synchronization
            ' context captured here, so when called on a UI thread the completed event is raised
            ' on that thread.
            Me.InvokeAsync("GetFoodItem", New Object() {foodItemId}, Me.GetFoodItemOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The parameter is typed Object because the callback given to InvokeAsync has the
        ''' SendOrPostCallback shape. Because the callback is posted through the captured context,
        ''' this runs on the captured thread and not inside InvokeAsync.
        ''' </summary>
        Private Sub OnGetFoodItemOperationCompleted(ByVal arg As Object)
            ' GetFoodItemCompletedEvent is the hidden delegate field that Visual Basic creates for
            ' the event. If no handler is attached, the result is dropped without notice,
            ' including any error.
            If (Not (Me.GetFoodItemCompletedEvent) Is Nothing) Then
                ' arg is the InvokeCompletedEventArgs supplied by the base class. Errors and
                ' cancellation arrive in its Error and Cancelled properties instead of being
                ' thrown.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four values are forwarded unchanged. On failure or cancellation no reply
                ' string is available, so a handler should check Error and Cancelled before it
                ' reads the result.
                RaiseEvent GetFoodItemCompleted(Me, New GetFoodItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodItemFormula", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetFoodItemFormula(ByVal foodItemId As Integer) As String
            ' This string must equal this method's own name. Invoke looks up the SOAP metadata by
            ' method name, so a mismatch fails at run time, not at compile time.
            Dim results() As Object = Me.Invoke("GetFoodItemFormula", New Object() {foodItemId})
            ' Nothing is cached here. Calling twice with the same foodItemId makes two full HTTP
            ' round trips.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodItemFormula(ByVal foodItemId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' asyncState is kept only on the returned IAsyncResult for the callback to read. It is
            ' never sent to the service.
            Return Me.BeginInvoke("GetFoodItemFormula", New Object() {foodItemId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodItemFormula(ByVal asyncResult As System.IAsyncResult) As String
            ' If the request has not finished yet, EndInvoke blocks until it does. Calling End
            ' straight after Begin therefore behaves like the synchronous GetFoodItemFormula.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Each Begin call should be matched by one End call. Without it, a failure is never
            ' surfaced and the request's wait handle is not released.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodItemFormulaAsync(ByVal foodItemId As Integer)
            ' This overload only forwards. All logic lives in the overload that takes userState,
            ' so any change belongs there.
            Me.GetFoodItemFormulaAsync(foodItemId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFoodItemFormulaAsync(ByVal foodItemId As Integer, ByVal userState As Object)
            ' The check and the assignment are not locked. Two threads that race here would each
            ' store a delegate to the same method, so the stored value ends up equivalent either
            ' way.
            If (Me.GetFoodItemFormulaOperationCompleted Is Nothing) Then
                ' The field is assigned only once per instance. Later calls skip this line and
                ' reuse the stored delegate.
                Me.GetFoodItemFormulaOperationCompleted = AddressOf Me.OnGetFoodItemFormulaOperationCompleted
            End If
            ' The base class keeps userState to identify the pending call. The same object can be
            ' passed to CancelAsync to cancel it, and a userState already held by a pending call
            ' is rejected.
            Me.InvokeAsync("GetFoodItemFormula", New Object() {foodItemId}, Me.GetFoodItemFormulaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This mirrors OnGetFoodItemOperationCompleted. The only differences are the event raised
        ''' and the event args type built.
        ''' </summary>
        Private Sub OnGetFoodItemFormulaOperationCompleted(ByVal arg As Object)
            ' RaiseEvent itself does nothing when no handler is attached. This check only avoids
            ' building the args object when nobody is listening.
            If (Not (Me.GetFoodItemFormulaCompletedEvent) Is Nothing) Then
                ' InvokeAsync always calls back with InvokeCompletedEventArgs, so this cast
                ' succeeds on that path. Calling this method with any other object would throw
                ' InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler runs synchronously inside this call. An exception thrown by the
                ' handler propagates back into the posted callback.
                RaiseEvent GetFoodItemFormulaCompleted(Me, New GetFoodItemFormulaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetAllItemPurchaseSizes", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetAllItemPurchaseSizes() As String
            ' New Object(-1) {} is an empty array, because its upper bound is -1. It matches an
            ' operation that takes no parameters.
            Dim results() As Object = Me.Invoke("GetAllItemPurchaseSizes", New Object(-1) {})
            ' The whole reply arrives as a single String held in memory at once. Its size grows
            ' with whatever the service returns.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllItemPurchaseSizes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty array must stay in step with the empty arrays in the synchronous and Async
            ' forms. Adding a parameter to the operation means changing all three.
            Return Me.BeginInvoke("GetAllItemPurchaseSizes", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllItemPurchaseSizes(ByVal asyncResult As System.IAsyncResult) As String
            ' As with every End method here, a SOAP fault or transport error is thrown from this
            ' line.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' For a no-argument operation, results still holds the single return value at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllItemPurchaseSizesAsync()
            ' Passing Nothing still starts a call. With no arguments to tell calls apart,
            ' concurrent calls are distinguishable only by userState.
            Me.GetAllItemPurchaseSizesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllItemPurchaseSizesAsync(ByVal userState As Object)
            ' This lazy set-up follows the same rule as the other Async methods: the delegate is
            ' created on first use only.
            If (Me.GetAllItemPurchaseSizesOperationCompleted Is Nothing) Then
                Me.GetAllItemPurchaseSizesOperationCompleted = AddressOf Me.OnGetAllItemPurchaseSizesOperationCompleted
            End If
            ' A new empty array is built on each call, so concurrent calls do not share an
            ' argument array.
            Me.InvokeAsync("GetAllItemPurchaseSizes", New Object(-1) {}, Me.GetAllItemPurchaseSizesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' When no handler is attached, a failed call made through GetAllItemPurchaseSizesAsync
        ''' goes unnoticed, because the error is carried only by the event.
        ''' </summary>
        Private Sub OnGetAllItemPurchaseSizesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllItemPurchaseSizesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' invokeArgs.UserState is the object passed to GetAllItemPurchaseSizesAsync, or
                ' Nothing when the one-argument overload was used.
                RaiseEvent GetAllItemPurchaseSizesCompleted(Me, New GetAllItemPurchaseSizesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetEbtCatSubcats", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEbtCatSubcats(ByVal LoadOnlyUnused As Boolean) As String
            ' LoadOnlyUnused is sent as an XML boolean. Any filtering it requests happens on the
            ' service, and this client does not check the returned string.
            Dim results() As Object = Me.Invoke("GetEbtCatSubcats", New Object() {LoadOnlyUnused})
            ' Calling with True and then with False makes two separate requests. No reply is kept
            ' to serve the other flag value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEbtCatSubcats(ByVal LoadOnlyUnused As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Boolean is boxed into the Object array. The boxed value is read when the request
            ' is serialized, so later changes to the caller's variable do not affect it.
            Return Me.BeginInvoke("GetEbtCatSubcats", New Object() {LoadOnlyUnused}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEbtCatSubcats(ByVal asyncResult As System.IAsyncResult) As String
            ' The asyncResult must come from BeginGetEbtCatSubcats. A result from another
            ' operation's Begin call would not return this operation's reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEbtCatSubcatsAsync(ByVal LoadOnlyUnused As Boolean)
            ' LoadOnlyUnused is forwarded unchanged. Only userState defaults to Nothing.
            Me.GetEbtCatSubcatsAsync(LoadOnlyUnused, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEbtCatSubcatsAsync(ByVal LoadOnlyUnused As Boolean, ByVal userState As Object)
            If (Me.GetEbtCatSubcatsOperationCompleted Is Nothing) Then
                ' Each operation has its own delegate field and handler, so completions of
                ' different operations never share an event.
                Me.GetEbtCatSubcatsOperationCompleted = AddressOf Me.OnGetEbtCatSubcatsOperationCompleted
            End If
            ' The LoadOnlyUnused value is not echoed in the completed event. To know which flag a
            ' reply belongs to, encode it in userState.
            Me.InvokeAsync("GetEbtCatSubcats", New Object() {LoadOnlyUnused}, Me.GetEbtCatSubcatsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEbtCatSubcatsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEbtCatSubcatsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetEbtCatSubcatsCompletedEventArgs receives the full Results array along with
                ' Error, Cancelled and UserState.
                RaiseEvent GetEbtCatSubcatsCompleted(Me, New GetEbtCatSubcatsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveEBTCatsSubcats", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveEBTCatsSubcats(ByVal dsXML As String) As String
            ' dsXML is sent exactly as given, with no check on the client side. A malformed or
            ' empty document is judged only by the service.
            Dim results() As Object = Me.Invoke("SaveEBTCatsSubcats", New Object() {dsXML})
            ' The reply is handed back without inspection. Callers must read it themselves to
            ' learn whether the save succeeded.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveEBTCatsSubcats(ByVal dsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' dsXML travels as element text. The serializer escapes markup characters, so "<a>"
            ' goes on the wire as "&lt;a&gt;" and the service receives the original text, not
            ' nested XML elements.
            Return Me.BeginInvoke("SaveEBTCatsSubcats", New Object() {dsXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveEBTCatsSubcats(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke is where a fault from the save surfaces. Any exception thrown here leaves
            ' the save's outcome to be judged by the caller.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveEBTCatsSubcatsAsync(ByVal dsXML As String)
            ' This is the overload to use when only one save is in flight at a time, since it
            ' supplies no userState.
            Me.SaveEBTCatsSubcatsAsync(dsXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveEBTCatsSubcatsAsync(ByVal dsXML As String, ByVal userState As Object)
            If (Me.SaveEBTCatsSubcatsOperationCompleted Is Nothing) Then
                ' The handler bound here raises SaveEBTCatsSubcatsCompleted. Its arguments are the
                ' only way the outcome of an asynchronous save reaches the caller.
                Me.SaveEBTCatsSubcatsOperationCompleted = AddressOf Me.OnSaveEBTCatsSubcatsOperationCompleted
            End If
            ' Concurrent asynchronous saves are neither queued nor ordered by this client. Two
            ' calls started one after the other may reach the service and complete in either
            ' order.
            Me.InvokeAsync("SaveEBTCatsSubcats", New Object() {dsXML}, Me.SaveEBTCatsSubcatsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveEBTCatsSubcatsOperationCompleted(ByVal arg As Object)
            ' Because of this check, an asynchronous save with no handler attached gives no sign
            ' of success or failure.
            If (Not (Me.SaveEBTCatsSubcatsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error in the args holds any exception from the save. The Results array carries
                ' the reply string only when Error is Nothing.
                RaiseEvent SaveEBTCatsSubcatsCompleted(Me, New SaveEBTCatsSubcatsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetQualatiaErrorMessage", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetQualatiaErrorMessage(ByVal TransactionType As String, ByVal ErrorCode As String) As String
            ' TransactionType must stay first and ErrorCode second. Array position maps to
            ' parameter position, so swapping them would send each value under the other's element
            ' name.
            Dim results() As Object = Me.Invoke("GetQualatiaErrorMessage", New Object() {TransactionType, ErrorCode})
            ' Both strings are sent as given. A Nothing value passed for either one is decided by
            ' the serializer and the service, not checked here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetQualatiaErrorMessage(ByVal TransactionType As String, ByVal ErrorCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin and Async forms build the same two-element array in the same order. Any
            ' change to the order must be repeated at all three call sites.
            Return Me.BeginInvoke("GetQualatiaErrorMessage", New Object() {TransactionType, ErrorCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetQualatiaErrorMessage(ByVal asyncResult As System.IAsyncResult) As String
            ' The reply's meaning is not checked. A blank or Nothing result comes back as it is.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetQualatiaErrorMessageAsync(ByVal TransactionType As String, ByVal ErrorCode As String)
            ' Both parameters keep their positions when forwarded, and userState is added as the
            ' third argument.
            Me.GetQualatiaErrorMessageAsync(TransactionType, ErrorCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetQualatiaErrorMessageAsync(ByVal TransactionType As String, ByVal ErrorCode As String, ByVal userState As Object)
            ' The field checked here is the one assigned on the next line. Both must name the same
            ' operation, or a different event would be raised.
            If (Me.GetQualatiaErrorMessageOperationCompleted Is Nothing) Then
                Me.GetQualatiaErrorMessageOperationCompleted = AddressOf Me.OnGetQualatiaErrorMessageOperationCompleted
            End If
            ' The argument order here matches the synchronous call above, with TransactionType
            ' first and ErrorCode second.
            Me.InvokeAsync("GetQualatiaErrorMessage", New Object() {TransactionType, ErrorCode}, Me.GetQualatiaErrorMessageOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetQualatiaErrorMessageOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetQualatiaErrorMessageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args do not repeat TransactionType or ErrorCode. A handler that needs
                ' them must pass them in userState.
                RaiseEvent GetQualatiaErrorMessageCompleted(Me, New GetQualatiaErrorMessageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetDefaultFoodPrescription", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDefaultFoodPrescription(ByVal stateWicId As String) As String
            ' stateWicId is passed through unchanged. An empty or unknown id is judged only by the
            ' service.
            Dim results() As Object = Me.Invoke("GetDefaultFoodPrescription", New Object() {stateWicId})
            ' The returned string is whatever the service produced for this id. No default is
            ' filled in on this side when the reply is empty.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetDefaultFoodPrescription(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' stateWicId is captured in the argument array at Begin time, so the request uses the
            ' value as it stood when Begin was called.
            Return Me.BeginInvoke("GetDefaultFoodPrescription", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetDefaultFoodPrescription(ByVal asyncResult As System.IAsyncResult) As String
            ' This throws if the service faulted, with the same behaviour as the synchronous
            ' GetDefaultFoodPrescription.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDefaultFoodPrescriptionAsync(ByVal stateWicId As String)
            ' This overload starts the call without userState, so the completed event's UserState
            ' will be Nothing.
            Me.GetDefaultFoodPrescriptionAsync(stateWicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDefaultFoodPrescriptionAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetDefaultFoodPrescriptionOperationCompleted Is Nothing) Then
                ' The handler stored here is OnGetDefaultFoodPrescriptionOperationCompleted.
                ' Pointing it at another operation's handler would raise the wrong event.
                Me.GetDefaultFoodPrescriptionOperationCompleted = AddressOf Me.OnGetDefaultFoodPrescriptionOperationCompleted
            End If
            ' The method returns before the reply arrives. Results reach the caller only through
            ' GetDefaultFoodPrescriptionCompleted.
            Me.InvokeAsync("GetDefaultFoodPrescription", New Object() {stateWicId}, Me.GetDefaultFoodPrescriptionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDefaultFoodPrescriptionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDefaultFoodPrescriptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the raw Results array inside its event args. Converting it
                ' to a string is left to that args type.
                RaiseEvent GetDefaultFoodPrescriptionCompleted(Me, New GetDefaultFoodPrescriptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetDefaultFoodItems", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetDefaultFoodItems(ByVal foodItemId As Integer) As String
            ' foodItemId is sent without a range check, so a zero or negative id reaches the
            ' service as it is.
            Dim results() As Object = Me.Invoke("GetDefaultFoodItems", New Object() {foodItemId})
            ' This reaches a different service operation from GetFoodItem, even though both take
            ' an Integer id and return a String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetDefaultFoodItems(ByVal foodItemId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Integer id is boxed at Begin time, and its value is fixed for this request.
            Return Me.BeginInvoke("GetDefaultFoodItems", New Object() {foodItemId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetDefaultFoodItems(ByVal asyncResult As System.IAsyncResult) As String
            ' The asyncResult must come from BeginGetDefaultFoodItems on this instance.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDefaultFoodItemsAsync(ByVal foodItemId As Integer)
            ' Forwarding to the two-argument overload keeps the delegate set-up in a single place.
            Me.GetDefaultFoodItemsAsync(foodItemId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDefaultFoodItemsAsync(ByVal foodItemId As Integer, ByVal userState As Object)
            If (Me.GetDefaultFoodItemsOperationCompleted Is Nothing) Then
                ' The delegate is created once, and every later GetDefaultFoodItemsAsync call
                ' reuses it.
                Me.GetDefaultFoodItemsOperationCompleted = AddressOf Me.OnGetDefaultFoodItemsOperationCompleted
            End If
            ' With no userState, overlapping calls for different ids cannot be matched to their
            ' replies in the completed event.
            Me.InvokeAsync("GetDefaultFoodItems", New Object() {foodItemId}, Me.GetDefaultFoodItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDefaultFoodItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDefaultFoodItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler runs on the thread whose context was captured when InvokeAsync was
                ' called.
                RaiseEvent GetDefaultFoodItemsCompleted(Me, New GetDefaultFoodItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFormulaItems", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFormulaItems() As String
            ' The operation takes no input, so the reply can vary only with the service's own
            ' data.
            Dim results() As Object = Me.Invoke("GetFormulaItems", New Object(-1) {})
            ' The string is returned without parsing. Any structure inside it is for the caller to
            ' interpret.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFormulaItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty argument array here must stay in step with the empty arrays in
            ' GetFormulaItems and GetFormulaItemsAsync.
            Return Me.BeginInvoke("GetFormulaItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFormulaItems(ByVal asyncResult As System.IAsyncResult) As String
            ' A fault from the service is thrown here, not in the callback passed to
            ' BeginGetFormulaItems.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFormulaItemsAsync()
            ' The call starts immediately, with Nothing as userState.
            Me.GetFormulaItemsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFormulaItemsAsync(ByVal userState As Object)
            If (Me.GetFormulaItemsOperationCompleted Is Nothing) Then
                ' Each operation keeps its own stored delegate, so starting GetFormulaItemsAsync
                ' does not touch any other operation's field.
                Me.GetFormulaItemsOperationCompleted = AddressOf Me.OnGetFormulaItemsOperationCompleted
            End If
            ' The completed event fires once per call. With overlapping calls, the order of the
            ' events follows the order in which the replies arrive, not the order of the calls.
            Me.InvokeAsync("GetFormulaItems", New Object(-1) {}, Me.GetFormulaItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFormulaItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFormulaItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded so that a handler can tell a failed call from
                ' an empty reply.
                RaiseEvent GetFormulaItemsCompleted(Me, New GetFormulaItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveFoodPackage", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveFoodPackage(ByVal foodPackage As String) As String
            ' Each save is a separate request. This client does nothing to roll back a saved
            ' package if a later SaveFoodPackageItem call fails.
            Dim results() As Object = Me.Invoke("SaveFoodPackage", New Object() {foodPackage})
            ' The reply string is the only result of the save, and the caller must read it to
            ' learn what the service did.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveFoodPackage(ByVal foodPackage As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form of the save is independent of any other save started on this
            ' instance.
            Return Me.BeginInvoke("SaveFoodPackage", New Object() {foodPackage}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveFoodPackage(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke rethrows any save failure here. Check its outcome before starting a
            ' dependent SaveFoodPackageItem call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveFoodPackageAsync(ByVal foodPackage As String)
            ' The save starts with no userState, so its completed event carries UserState Nothing.
            Me.SaveFoodPackageAsync(foodPackage, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveFoodPackageAsync(ByVal foodPackage As String, ByVal userState As Object)
            If (Me.SaveFoodPackageOperationCompleted Is Nothing) Then
                ' The handler stored here raises SaveFoodPackageCompleted.
                Me.SaveFoodPackageOperationCompleted = AddressOf Me.OnSaveFoodPackageOperationCompleted
            End If
            ' Asynchronous package and item saves run independently. Where an item save has to
            ' follow the package save, start it from the SaveFoodPackageCompleted handler and not
            ' straight after this call.
            Me.InvokeAsync("SaveFoodPackage", New Object() {foodPackage}, Me.SaveFoodPackageOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveFoodPackageOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveFoodPackageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error in the args holds any exception from the save. The reply string is
                ' available only when Error is Nothing.
                RaiseEvent SaveFoodPackageCompleted(Me, New SaveFoodPackageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveFoodPackageItem", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveFoodPackageItem(ByVal foodPackageItem As String) As String
            ' Each item is sent in its own request. Saving several items means one round trip per
            ' item, with nothing batched here.
            Dim results() As Object = Me.Invoke("SaveFoodPackageItem", New Object() {foodPackageItem})
            ' The reply for this item is returned as it is. Failures across several items must be
            ' tracked by the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveFoodPackageItem(ByVal foodPackageItem As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Concurrent Begin calls for several items run independently, and their callbacks can
            ' arrive in any order.
            Return Me.BeginInvoke("SaveFoodPackageItem", New Object() {foodPackageItem}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveFoodPackageItem(ByVal asyncResult As System.IAsyncResult) As String
            ' The asyncResult must come from BeginSaveFoodPackageItem on this instance.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveFoodPackageItemAsync(ByVal foodPackageItem As String)
            ' This forwards to the userState overload with Nothing.
            Me.SaveFoodPackageItemAsync(foodPackageItem, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveFoodPackageItemAsync(ByVal foodPackageItem As String, ByVal userState As Object)
            If (Me.SaveFoodPackageItemOperationCompleted Is Nothing) Then
                ' The stored delegate targets OnSaveFoodPackageItemOperationCompleted, which is
                ' the method that raises this operation's completed event.
                Me.SaveFoodPackageItemOperationCompleted = AddressOf Me.OnSaveFoodPackageItemOperationCompleted
            End If
            ' Pass a distinct userState per item to match each SaveFoodPackageItem completion to
            ' the item it saved.
            Me.InvokeAsync("SaveFoodPackageItem", New Object() {foodPackageItem}, Me.SaveFoodPackageItemOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
