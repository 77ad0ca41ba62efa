' Sends nine document/literal SOAP operations of a food instrument service through the inherited
' SoapHttpClientProtocol machinery, each with the CompressionSoapExtension attribute applied, and
' hands back the one value each response carries (a String for eight of them, an Object for
' SaveFoodInstruments). Every operation offers three call styles: a blocking method over Invoke, a
' Begin/End pair over BeginInvoke and EndInvoke, and an event-based method ending in Async that
' calls InvokeAsync and later raises the matching Completed event. The event style keeps
' per-instance state for each operation: a lazily created callback delegate and the event's
' handler list. A Begin call must be finished by passing its IAsyncResult to the matching End
' method, which is where any fault surfaces.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports WIC.Web.Services.Compression

Namespace FoodInstrumentServices
    
    Partial Public Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <CompressionSoapExtension(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrumentItemsWi"& _ 
            "thLinkedItems", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetFoodInstrumentItemsWithLinkedItems(ByVal foodInstrumentId As Integer, ByVal isEbt As Boolean) As String
            ' Invoke finds this method's SOAP settings by the name string, so the string must
            ' equal the method name exactly. It writes the boxed arguments, in array order, as
            ' child elements named after the parameters inside a wrapper element, so renaming
            ' foodInstrumentId or isEbt changes the request XML. It then blocks until the response
            ' arrives, a SOAP fault is thrown as an exception, or the inherited Timeout (100000
            ' ms, that is 100 s, by default) runs out.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentItemsWithLinkedItems", New Object() {foodInstrumentId, isEbt})
            ' Invoke returns the return value at index 0 followed by any out parameters. This
            ' operation has none, so the array holds one element.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodInstrumentItemsWithLinkedItems(ByVal foodInstrumentId As Integer, ByVal isEbt As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke sends the same request without blocking and returns at once. callback
            ' runs when the response is in, and asyncState comes back unchanged as
            ' IAsyncResult.AsyncState.
            Return Me.BeginInvoke("GetFoodInstrumentItemsWithLinkedItems", New Object() {foodInstrumentId, isEbt}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodInstrumentItemsWithLinkedItems(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any fault or transport
            ' error. Failures started by BeginGetFoodInstrumentItemsWithLinkedItems therefore
            ' surface here, not in the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentItemsWithLinkedItemsAsync(ByVal foodInstrumentId As Integer, ByVal isEbt As Boolean)
            ' With Nothing as userState, every such call reports a UserState of Nothing in the
            ' Completed event, so a handler cannot tell concurrent calls apart by it.
            Me.GetFoodInstrumentItemsWithLinkedItemsAsync(foodInstrumentId, isEbt, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentItemsWithLinkedItemsAsync(ByVal foodInstrumentId As Integer, ByVal isEbt As Boolean, ByVal userState As Object)
            ' The callback delegate is created on the first async call and kept in a field, so
            ' later calls on this instance reuse it instead of allocating a new one.
            If (Me.GetFoodInstrumentItemsWithLinkedItemsOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentItemsWithLinkedItemsOperationCompleted = AddressOf Me.OnGetFoodInstrumentItemsWithLinkedItemsOperationCompleted
            End If
            ' InvokeAsync captures the synchronization context current at this point and posts the
            ' completion callback through it. In a UI application the handler therefore runs on
            ' the thread that started the call.
            Me.InvokeAsync("GetFoodInstrumentItemsWithLinkedItems", New Object() {foodInstrumentId, isEbt}, Me.GetFoodInstrumentItemsWithLinkedItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished async call, including failed and cancelled ones. arg is the
        ''' InvokeCompletedEventArgs that InvokeAsync built.
        ''' </summary>
        Private Sub OnGetFoodInstrumentItemsWithLinkedItemsOperationCompleted(ByVal arg As Object)
            ' The CompletedEvent field is the backing field VB creates for the event, and it is
            ' Nothing while no handler is attached. In that case the result and any error are
            ' dropped without notice.
            If (Not (Me.GetFoodInstrumentItemsWithLinkedItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. Results is
                ' the same array a blocking Invoke would return, with the value at index 0.
                RaiseEvent GetFoodInstrumentItemsWithLinkedItemsCompleted(Me, New GetFoodInstrumentItemsWithLinkedItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrumentItemDetai"& _ 
            "lsByDistributionItemId", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetFoodInstrumentItemDetailsByDistributionItemId(ByVal foodInstrumentId As Integer, ByVal distributionItemId As Integer) As String
            ' Both Integers are boxed in order, foodInstrumentId at index 0 and distributionItemId
            ' at index 1. Invoke maps array positions to parameter positions, so swapping them
            ' would send each value under the other's element name.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentItemDetailsByDistributionItemId", New Object() {foodInstrumentId, distributionItemId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodInstrumentItemDetailsByDistributionItemId(ByVal foodInstrumentId As Integer, ByVal distributionItemId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same operation name and argument order as the blocking call. Only the
            ' completion path differs.
            Return Me.BeginInvoke("GetFoodInstrumentItemDetailsByDistributionItemId", New Object() {foodInstrumentId, distributionItemId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodInstrumentItemDetailsByDistributionItemId(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Cast to String because this operation's declared return type is String. An error
            ' from the request is rethrown by EndInvoke before this line runs.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentItemDetailsByDistributionItemIdAsync(ByVal foodInstrumentId As Integer, ByVal distributionItemId As Integer)
            ' Forwards to the three-argument overload with no user state, so the lazy delegate
            ' setup happens in one place.
            Me.GetFoodInstrumentItemDetailsByDistributionItemIdAsync(foodInstrumentId, distributionItemId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentItemDetailsByDistributionItemIdAsync(ByVal foodInstrumentId As Integer, ByVal distributionItemId As Integer, ByVal userState As Object)
            ' Checked on every call, but assigned only the first time on a given instance.
            If (Me.GetFoodInstrumentItemDetailsByDistributionItemIdOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentItemDetailsByDistributionItemIdOperationCompleted = AddressOf Me.OnGetFoodInstrumentItemDetailsByDistributionItemIdOperationCompleted
            End If
            ' The argument array is built fresh for each call, so changing foodInstrumentId or
            ' distributionItemId afterwards does not affect a request already started.
            Me.InvokeAsync("GetFoodInstrumentItemDetailsByDistributionItemId", New Object() {foodInstrumentId, distributionItemId}, Me.GetFoodInstrumentItemDetailsByDistributionItemIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodInstrumentItemDetailsByDistributionItemIdOperationCompleted(ByVal arg As Object)
            ' With no subscriber, a finished lookup is discarded, including any exception it
            ' carried.
            If (Not (Me.GetFoodInstrumentItemDetailsByDistributionItemIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodInstrumentItemDetailsByDistributionItemIdCompleted(Me, New GetFoodInstrumentItemDetailsByDistributionItemIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/MarkFoodInstrumentLost", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function MarkFoodInstrumentLost(ByVal SerialNumber As String, ByVal dt As Date) As String
            ' SerialNumber is sent as a string element and dt as an XML dateTime. The Date's Kind
            ' (Local, Utc or Unspecified) decides which offset, if any, is written into the
            ' request.
            Dim results() As Object = Me.Invoke("MarkFoodInstrumentLost", New Object() {SerialNumber, dt})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMarkFoodInstrumentLost(ByVal SerialNumber As String, ByVal dt As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The SerialNumber and dt order must match the blocking call, because the same
            ' method's parameter list defines the element names.
            Return Me.BeginInvoke("MarkFoodInstrumentLost", New Object() {SerialNumber, dt}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMarkFoodInstrumentLost(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The string returned by the service is passed through as is, and no check of its
            ' content happens here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MarkFoodInstrumentLostAsync(ByVal SerialNumber As String, ByVal dt As Date)
            ' Shortcut without user state. The Completed event will report UserState as Nothing.
            Me.MarkFoodInstrumentLostAsync(SerialNumber, dt, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MarkFoodInstrumentLostAsync(ByVal SerialNumber As String, ByVal dt As Date, ByVal userState As Object)
            If (Me.MarkFoodInstrumentLostOperationCompleted Is Nothing) Then
                Me.MarkFoodInstrumentLostOperationCompleted = AddressOf Me.OnMarkFoodInstrumentLostOperationCompleted
            End If
            ' The shared callback delegate lets each async call on this instance land in
            ' OnMarkFoodInstrumentLostOperationCompleted.
            Me.InvokeAsync("MarkFoodInstrumentLost", New Object() {SerialNumber, dt}, Me.MarkFoodInstrumentLostOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the base class's completion data in the operation-specific event args type before
        ''' raising MarkFoodInstrumentLostCompleted.
        ''' </summary>
        Private Sub OnMarkFoodInstrumentLostOperationCompleted(ByVal arg As Object)
            If (Not (Me.MarkFoodInstrumentLostCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MarkFoodInstrumentLostCompleted(Me, New MarkFoodInstrumentLostCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/MarkFoodInstrumentStolen", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function MarkFoodInstrumentStolen(ByVal SerialNumber As String, ByVal dt As Date) As String
            ' Same argument layout as MarkFoodInstrumentLost. Only the name string differs, and it
            ' alone selects which method's attribute, and so which SOAP action, Invoke uses.
            Dim results() As Object = Me.Invoke("MarkFoodInstrumentStolen", New Object() {SerialNumber, dt})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMarkFoodInstrumentStolen(ByVal SerialNumber As String, ByVal dt As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of the same request. The caller owns the returned IAsyncResult
            ' and must give it to EndMarkFoodInstrumentStolen.
            Return Me.BeginInvoke("MarkFoodInstrumentStolen", New Object() {SerialNumber, dt}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMarkFoodInstrumentStolen(ByVal asyncResult As System.IAsyncResult) As String
            ' Any SOAP fault from the stolen-marking request is rethrown here rather than in the
            ' Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MarkFoodInstrumentStolenAsync(ByVal SerialNumber As String, ByVal dt As Date)
            ' Delegates to the userState overload with Nothing.
            Me.MarkFoodInstrumentStolenAsync(SerialNumber, dt, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MarkFoodInstrumentStolenAsync(ByVal SerialNumber As String, ByVal dt As Date, ByVal userState As Object)
            If (Me.MarkFoodInstrumentStolenOperationCompleted Is Nothing) Then
                Me.MarkFoodInstrumentStolenOperationCompleted = AddressOf Me.OnMarkFoodInstrumentStolenOperationCompleted
            End If
            ' SerialNumber and dt are boxed into a new two-element array, index 0 and index 1,
            ' exactly as in the blocking call.
            Me.InvokeAsync("MarkFoodInstrumentStolen", New Object() {SerialNumber, dt}, Me.MarkFoodInstrumentStolenOperationCompleted, userState)
        End Sub
        
        Private Sub OnMarkFoodInstrumentStolenOperationCompleted(ByVal arg As Object)
            ' Raising happens only when at least one handler is attached to
            ' MarkFoodInstrumentStolenCompleted.
            If (Not (Me.MarkFoodInstrumentStolenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MarkFoodInstrumentStolenCompleted(Me, New MarkFoodInstrumentStolenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetStopPayFileInfo", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function GetStopPayFileInfo() As String
            ' New Object(-1) {} declares an upper bound of -1, that is, a zero-length array,
            ' because the operation takes no parameters. The request body is just the empty
            ' wrapper element.
            Dim results() As Object = Me.Invoke("GetStopPayFileInfo", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStopPayFileInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty argument array is still required, because BeginInvoke always takes a
            ' parameter array.
            Return Me.BeginInvoke("GetStopPayFileInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStopPayFileInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 0 is the only element, because the operation has neither parameters nor out
            ' values.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetStopPayFileInfoAsync()
            ' There is only one argument to forward here, because the operation has no parameters
            ' of its own.
            Me.GetStopPayFileInfoAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetStopPayFileInfoAsync(ByVal userState As Object)
            If (Me.GetStopPayFileInfoOperationCompleted Is Nothing) Then
                Me.GetStopPayFileInfoOperationCompleted = AddressOf Me.OnGetStopPayFileInfoOperationCompleted
            End If
            ' Each call gets its own empty array, and userState is the only per-call data carried
            ' to the completion handler.
            Me.InvokeAsync("GetStopPayFileInfo", New Object(-1) {}, Me.GetStopPayFileInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStopPayFileInfoOperationCompleted(ByVal arg As Object)
            ' Without a handler attached, the stop-pay information fetched asynchronously is lost.
            If (Not (Me.GetStopPayFileInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStopPayFileInfoCompleted(Me, New GetStopPayFileInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveFoodInstruments", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function SaveFoodInstruments(ByVal foodInstruments As String) As Object
            ' foodInstruments travels as a single String element, so any structure inside it is
            ' the caller's job to produce and the service's to parse.
            Dim results() As Object = Me.Invoke("SaveFoodInstruments", New Object() {foodInstruments})
            ' CType to Object converts nothing. Callers receive whatever object the deserializer
            ' produced for the response element and must test its runtime type themselves.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveFoodInstruments(ByVal foodInstruments As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The one-element argument array matches the single foodInstruments parameter of the
            ' blocking method.
            Return Me.BeginInvoke("SaveFoodInstruments", New Object() {foodInstruments}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveFoodInstruments(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the untyped result, just as SaveFoodInstruments does, so both paths need the
            ' same runtime-type handling by callers.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveFoodInstrumentsAsync(ByVal foodInstruments As String)
            ' Forwards with Nothing as user state, so handlers cannot tell overlapping saves apart
            ' by UserState.
            Me.SaveFoodInstrumentsAsync(foodInstruments, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveFoodInstrumentsAsync(ByVal foodInstruments As String, ByVal userState As Object)
            If (Me.SaveFoodInstrumentsOperationCompleted Is Nothing) Then
                Me.SaveFoodInstrumentsOperationCompleted = AddressOf Me.OnSaveFoodInstrumentsOperationCompleted
            End If
            ' The completion handler receives the result through the event args, not through a
            ' return value, so callers must subscribe to SaveFoodInstrumentsCompleted before
            ' calling.
            Me.InvokeAsync("SaveFoodInstruments", New Object() {foodInstruments}, Me.SaveFoodInstrumentsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveFoodInstrumentsOperationCompleted(ByVal arg As Object)
            ' A save whose completion has no subscriber finishes silently, even if the service
            ' returned an error.
            If (Not (Me.SaveFoodInstrumentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveFoodInstrumentsCompleted(Me, New SaveFoodInstrumentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveFoodInstrumentIssuance"& _ 
            "s", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function SaveFoodInstrumentIssuances(ByVal FoodInstrumentIssuances As String, ByVal IsTempEBTSave As Boolean) As String
            ' FoodInstrumentIssuances is sent as one String and IsTempEBTSave as a boolean
            ' element. A Boolean cannot be Nothing, so the flag is always present in the request.
            Dim results() As Object = Me.Invoke("SaveFoodInstrumentIssuances", New Object() {FoodInstrumentIssuances, IsTempEBTSave})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveFoodInstrumentIssuances(ByVal FoodInstrumentIssuances As String, ByVal IsTempEBTSave As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two arguments in the same order as the blocking call, with callback and
            ' asyncState added for the IAsyncResult pattern.
            Return Me.BeginInvoke("SaveFoodInstrumentIssuances", New Object() {FoodInstrumentIssuances, IsTempEBTSave}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveFoodInstrumentIssuances(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Errors from the issuance save reach the caller here, at End, not at Begin.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveFoodInstrumentIssuancesAsync(ByVal FoodInstrumentIssuances As String, ByVal IsTempEBTSave As Boolean)
            ' Shortcut without user state, forwarding both arguments unchanged.
            Me.SaveFoodInstrumentIssuancesAsync(FoodInstrumentIssuances, IsTempEBTSave, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveFoodInstrumentIssuancesAsync(ByVal FoodInstrumentIssuances As String, ByVal IsTempEBTSave As Boolean, ByVal userState As Object)
            If (Me.SaveFoodInstrumentIssuancesOperationCompleted Is Nothing) Then
                Me.SaveFoodInstrumentIssuancesOperationCompleted = AddressOf Me.OnSaveFoodInstrumentIssuancesOperationCompleted
            End If
            ' Starts the issuance save. Control returns before the service answers, and the
            ' outcome arrives only through SaveFoodInstrumentIssuancesCompleted.
            Me.InvokeAsync("SaveFoodInstrumentIssuances", New Object() {FoodInstrumentIssuances, IsTempEBTSave}, Me.SaveFoodInstrumentIssuancesOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveFoodInstrumentIssuancesOperationCompleted(ByVal arg As Object)
            ' When no handler is subscribed, the string the service returned for the issuance save
            ' is not delivered anywhere.
            If (Not (Me.SaveFoodInstrumentIssuancesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveFoodInstrumentIssuancesCompleted(Me, New SaveFoodInstrumentIssuancesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetServiceSiteRedemptions", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function GetServiceSiteRedemptions(ByVal HouseholdId As String, ByVal IssuanceNumber As Integer, ByVal StateWicId As String, ByVal AgencyId As String, ByVal ServiceSiteId As String, ByVal BeginDate As Date, ByVal EndDate As Date) As String
            ' The seven values are boxed at indices 0 to 6 in parameter order: HouseholdId,
            ' IssuanceNumber, StateWicId, AgencyId, ServiceSiteId, BeginDate, EndDate.
            ' IssuanceNumber, BeginDate and EndDate are value types and are always sent, while the
            ' String ones may be Nothing.
            Dim results() As Object = Me.Invoke("GetServiceSiteRedemptions", New Object() {HouseholdId, IssuanceNumber, StateWicId, AgencyId, ServiceSiteId, BeginDate, EndDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetServiceSiteRedemptions(ByVal HouseholdId As String, ByVal IssuanceNumber As Integer, ByVal StateWicId As String, ByVal AgencyId As String, ByVal ServiceSiteId As String, ByVal BeginDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array must list the seven values in the same order as the blocking
            ' call. Otherwise values would be written under the wrong element names.
            Return Me.BeginInvoke("GetServiceSiteRedemptions", New Object() {HouseholdId, IssuanceNumber, StateWicId, AgencyId, ServiceSiteId, BeginDate, EndDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetServiceSiteRedemptions(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The redemption data is returned as a single String, and no parsing happens in this
            ' class.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetServiceSiteRedemptionsAsync(ByVal HouseholdId As String, ByVal IssuanceNumber As Integer, ByVal StateWicId As String, ByVal AgencyId As String, ByVal ServiceSiteId As String, ByVal BeginDate As Date, ByVal EndDate As Date)
            ' Forwards all seven filters unchanged and adds Nothing as user state.
            Me.GetServiceSiteRedemptionsAsync(HouseholdId, IssuanceNumber, StateWicId, AgencyId, ServiceSiteId, BeginDate, EndDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetServiceSiteRedemptionsAsync(ByVal HouseholdId As String, ByVal IssuanceNumber As Integer, ByVal StateWicId As String, ByVal AgencyId As String, ByVal ServiceSiteId As String, ByVal BeginDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            If (Me.GetServiceSiteRedemptionsOperationCompleted Is Nothing) Then
                Me.GetServiceSiteRedemptionsOperationCompleted = AddressOf Me.OnGetServiceSiteRedemptionsOperationCompleted
            End If
            ' A new seven-element array is built for every call, so concurrent redemption queries
            ' do not share argument storage.
            Me.InvokeAsync("GetServiceSiteRedemptions", New Object() {HouseholdId, IssuanceNumber, StateWicId, AgencyId, ServiceSiteId, BeginDate, EndDate}, Me.GetServiceSiteRedemptionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetServiceSiteRedemptionsOperationCompleted(ByVal arg As Object)
            ' The redemption result is delivered only through GetServiceSiteRedemptionsCompleted,
            ' so it is discarded if that event has no handler.
            If (Not (Me.GetServiceSiteRedemptionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetServiceSiteRedemptionsCompleted(Me, New GetServiceSiteRedemptionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetServiceSiteRedemptionsBy"& _ 
            "FoodInstrumentId", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetServiceSiteRedemptionsByFoodInstrumentId(ByVal FoodInstrumentId As String) As String
            ' FoodInstrumentId is a String here, unlike the Integer foodInstrumentId taken by
            ' GetFoodInstrumentItemsWithLinkedItems. The value is sent as text exactly as given.
            Dim results() As Object = Me.Invoke("GetServiceSiteRedemptionsByFoodInstrumentId", New Object() {FoodInstrumentId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetServiceSiteRedemptionsByFoodInstrumentId(ByVal FoodInstrumentId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same single-argument request without blocking.
            Return Me.BeginInvoke("GetServiceSiteRedemptionsByFoodInstrumentId", New Object() {FoodInstrumentId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetServiceSiteRedemptionsByFoodInstrumentId(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Rethrows any failure of the request before the String result at index 0 is read.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetServiceSiteRedemptionsByFoodInstrumentIdAsync(ByVal FoodInstrumentId As String)
            ' Forwards with no user state.
            Me.GetServiceSiteRedemptionsByFoodInstrumentIdAsync(FoodInstrumentId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetServiceSiteRedemptionsByFoodInstrumentIdAsync(ByVal FoodInstrumentId As String, ByVal userState As Object)
            ' Lazy creation of this operation's own callback delegate, kept separate from the
            ' other operations' delegates.
            If (Me.GetServiceSiteRedemptionsByFoodInstrumentIdOperationCompleted Is Nothing) Then
                Me.GetServiceSiteRedemptionsByFoodInstrumentIdOperationCompleted = AddressOf Me.OnGetServiceSiteRedemptionsByFoodInstrumentIdOperationCompleted
            End If
            ' The completion callback passed here routes the finished call to
            ' OnGetServiceSiteRedemptionsByFoodInstrumentIdOperationCompleted.
            Me.InvokeAsync("GetServiceSiteRedemptionsByFoodInstrumentId", New Object() {FoodInstrumentId}, Me.GetServiceSiteRedemptionsByFoodInstrumentIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetServiceSiteRedemptionsByFoodInstrumentIdOperationCompleted(ByVal arg As Object)
            ' Skips raising when nothing is subscribed, which also hides any error from the call.
            If (Not (Me.GetServiceSiteRedemptionsByFoodInstrumentIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args carry the base class's Results array, so the String redemption
                ' data sits at index 0 of the array the args wrap.
                RaiseEvent GetServiceSiteRedemptionsByFoodInstrumentIdCompleted(Me, New GetServiceSiteRedemptionsByFoodInstrumentIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
